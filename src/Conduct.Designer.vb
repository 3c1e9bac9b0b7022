<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conduct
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conduct))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtadminname = New System.Windows.Forms.TextBox()
        Me.txtadmin = New System.Windows.Forms.TextBox()
        Me.cmbclass = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtparent = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtacyear = New System.Windows.Forms.TextBox()
        Me.issuedt = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtpres = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtnoyear = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtconduct = New System.Windows.Forms.TextBox()
        Me.cmbsec = New System.Windows.Forms.TextBox()
        Me.Butprint = New System.Windows.Forms.Button()
        Me.cmbgrp = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ScreenTitle1 = New STUDENTMANAGEMENTSYSTEM.ScreenTitle(Me.components)
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Admin.No"
        '
        'txtadminname
        '
        Me.txtadminname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadminname.Location = New System.Drawing.Point(94, 133)
        Me.txtadminname.MaxLength = 75
        Me.txtadminname.Name = "txtadminname"
        Me.txtadminname.Size = New System.Drawing.Size(250, 20)
        Me.txtadminname.TabIndex = 9
        '
        'txtadmin
        '
        Me.txtadmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadmin.Location = New System.Drawing.Point(94, 52)
        Me.txtadmin.MaxLength = 75
        Me.txtadmin.Name = "txtadmin"
        Me.txtadmin.Size = New System.Drawing.Size(92, 20)
        Me.txtadmin.TabIndex = 1
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbclass.Location = New System.Drawing.Point(94, 105)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(92, 21)
        Me.cmbclass.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Student"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 21)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Class"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Parent"
        '
        'txtparent
        '
        Me.txtparent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtparent.Location = New System.Drawing.Point(94, 161)
        Me.txtparent.MaxLength = 75
        Me.txtparent.Name = "txtparent"
        Me.txtparent.Size = New System.Drawing.Size(250, 20)
        Me.txtparent.TabIndex = 11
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(64, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Joined"
        '
        'txtacyear
        '
        Me.txtacyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtacyear.Location = New System.Drawing.Point(94, 189)
        Me.txtacyear.MaxLength = 75
        Me.txtacyear.Name = "txtacyear"
        Me.txtacyear.Size = New System.Drawing.Size(92, 20)
        Me.txtacyear.TabIndex = 13
        '
        'issuedt
        '
        Me.issuedt.Checked = False
        Me.issuedt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.issuedt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.issuedt.Location = New System.Drawing.Point(94, 297)
        Me.issuedt.Name = "issuedt"
        Me.issuedt.Size = New System.Drawing.Size(92, 20)
        Me.issuedt.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Issue.Dt"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Present"
        '
        'txtpres
        '
        Me.txtpres.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpres.Location = New System.Drawing.Point(94, 218)
        Me.txtpres.MaxLength = 75
        Me.txtpres.Name = "txtpres"
        Me.txtpres.Size = New System.Drawing.Size(92, 20)
        Me.txtpres.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "No.Year"
        Me.Label1.Visible = False
        '
        'txtnoyear
        '
        Me.txtnoyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnoyear.Location = New System.Drawing.Point(94, 246)
        Me.txtnoyear.MaxLength = 75
        Me.txtnoyear.Name = "txtnoyear"
        Me.txtnoyear.Size = New System.Drawing.Size(92, 20)
        Me.txtnoyear.TabIndex = 17
        Me.txtnoyear.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 272)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(64, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Conduct"
        '
        'txtconduct
        '
        Me.txtconduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtconduct.Location = New System.Drawing.Point(94, 272)
        Me.txtconduct.MaxLength = 75
        Me.txtconduct.Name = "txtconduct"
        Me.txtconduct.Size = New System.Drawing.Size(250, 20)
        Me.txtconduct.TabIndex = 19
        '
        'cmbsec
        '
        Me.cmbsec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbsec.Location = New System.Drawing.Point(217, 106)
        Me.cmbsec.MaxLength = 75
        Me.cmbsec.Name = "cmbsec"
        Me.cmbsec.Size = New System.Drawing.Size(87, 20)
        Me.cmbsec.TabIndex = 7
        '
        'Butprint
        '
        Me.Butprint.FlatAppearance.BorderSize = 0
        Me.Butprint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butprint.ForeColor = System.Drawing.Color.Black
        Me.Butprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butprint.ImageIndex = 2
        Me.Butprint.ImageList = Me.ImageList1
        Me.Butprint.Location = New System.Drawing.Point(138, 337)
        Me.Butprint.Name = "Butprint"
        Me.Butprint.Size = New System.Drawing.Size(68, 22)
        Me.Butprint.TabIndex = 2
        Me.Butprint.Text = "PRINT"
        Me.Butprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butprint.UseVisualStyleBackColor = True
        '
        'cmbgrp
        '
        Me.cmbgrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbgrp.Items.AddRange(New Object() {"", "PLAY SCHOOL", "LKG", "UKG", "1st Class", "2nd Class", "3rd Class", "4th Class", "5th Class", "6th Class", "7th Class", "8th Class", "9th Class", "10th Class"})
        Me.cmbgrp.Location = New System.Drawing.Point(94, 78)
        Me.cmbgrp.Name = "cmbgrp"
        Me.cmbgrp.Size = New System.Drawing.Size(92, 21)
        Me.cmbgrp.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(25, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(55, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Group"
        '
        'ScreenTitle1
        '
        Me.ScreenTitle1.BackColor = System.Drawing.Color.Transparent
        Me.ScreenTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenTitle1.Location = New System.Drawing.Point(18, 20)
        Me.ScreenTitle1.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.ScreenTitle1.Name = "ScreenTitle1"
        Me.ScreenTitle1.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ScreenTitle1.Size = New System.Drawing.Size(286, 16)
        Me.ScreenTitle1.TabIndex = 22
        Me.ScreenTitle1.Text = "CERTIFICATE OF MERIT"
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 383)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(359, 16)
        Me.MessageLabel.TabIndex = 23
        '
        'Conduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(395, 411)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ScreenTitle1)
        Me.Controls.Add(Me.cmbgrp)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbsec)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtconduct)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtnoyear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtpres)
        Me.Controls.Add(Me.issuedt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtacyear)
        Me.Controls.Add(Me.Butprint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtparent)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtadminname)
        Me.Controls.Add(Me.txtadmin)
        Me.Controls.Add(Me.cmbclass)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Conduct"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CERTIFICATE OF MERIT"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtadminname As System.Windows.Forms.TextBox
    Friend WithEvents txtadmin As System.Windows.Forms.TextBox
    Friend WithEvents cmbclass As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtparent As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Butprint As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtacyear As System.Windows.Forms.TextBox
    Friend WithEvents issuedt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtpres As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtnoyear As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtconduct As System.Windows.Forms.TextBox
    Friend WithEvents cmbsec As System.Windows.Forms.TextBox
    Friend WithEvents cmbgrp As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ScreenTitle1 As STUDENTMANAGEMENTSYSTEM.ScreenTitle
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
