<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmschoolname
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmschoolname))
        Me.txtSCHOOL = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtadd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtadd1 = New System.Windows.Forms.TextBox
        Me.txtplace = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButSave = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BrowseLinkLabel = New System.Windows.Forms.LinkLabel
        Me.DeleteLinkLabel = New System.Windows.Forms.LinkLabel
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.txtmedium = New System.Windows.Forms.TextBox
        Me.ListView7 = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button6 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SectionDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtsec = New System.Windows.Forms.TextBox
        Me.txtyear = New System.Windows.Forms.TextBox
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.txtgrp = New System.Windows.Forms.TextBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.MarksGradeDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.txtacdyr = New System.Windows.Forms.ComboBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Button10 = New System.Windows.Forms.Button
        Me.ListView6 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip6 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button7 = New System.Windows.Forms.Button
        Me.SubjectListDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShortName1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubjectsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortNameTextBox = New System.Windows.Forms.TextBox
        Me.SubjectTextBox = New System.Windows.Forms.TextBox
        Me.SubjectsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SaveSubjectButton = New System.Windows.Forms.Button
        Me.SaveAsClassesListView = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label8 = New System.Windows.Forms.Label
        Me.MoveAllButton = New System.Windows.Forms.Button
        Me.MoveCheckedButton = New System.Windows.Forms.Button
        Me.SubjectsDataGridView = New System.Windows.Forms.DataGridView
        Me.cls_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.subject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShortName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PassMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxMarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.orderNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IncInPer = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.nopweek = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.priority = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClassSubjectsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassSubjectsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ClassSubjectCheckAllLinkLabel = New System.Windows.Forms.LinkLabel
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButSubject = New System.Windows.Forms.Button
        Me.cmbyear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbmedium = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.SaveAsClasses2ListView = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CopyToLabel = New System.Windows.Forms.Label
        Me.MaxMarksTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ExamsDeleteButton = New System.Windows.Forms.Button
        Me.ExamsDataGridView = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.examName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxMarks1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EditBut = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ClearExamNamesButton = New System.Windows.Forms.Button
        Me.SaveExamNamesButton = New System.Windows.Forms.Button
        Me.GradesDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ExamNameTextBox = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.ExamTypesListView = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip7 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button12 = New System.Windows.Forms.Button
        Me.ExamTypeTextBox = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ClassETComboBox = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.MediumETComboBox = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.YearETComboBox = New System.Windows.Forms.ComboBox
        Me.MaxMarksContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.SectionDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.ClassDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.MarksGradeDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.ContextMenuStrip6.SuspendLayout()
        CType(Me.SubjectListDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SubjectsContextMenuStrip.SuspendLayout()
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClassSubjectsContextMenuStrip.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        CType(Me.ExamsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GradesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip7.SuspendLayout()
        Me.MaxMarksContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSCHOOL
        '
        Me.txtSCHOOL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCHOOL.Enabled = False
        Me.txtSCHOOL.Location = New System.Drawing.Point(90, 28)
        Me.txtSCHOOL.MaxLength = 75
        Me.txtSCHOOL.Name = "txtSCHOOL"
        Me.txtSCHOOL.Size = New System.Drawing.Size(234, 20)
        Me.txtSCHOOL.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "School Name:"
        '
        'txtadd
        '
        Me.txtadd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadd.Location = New System.Drawing.Point(90, 54)
        Me.txtadd.MaxLength = 75
        Me.txtadd.Name = "txtadd"
        Me.txtadd.Size = New System.Drawing.Size(234, 20)
        Me.txtadd.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(38, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Address:"
        '
        'txtadd1
        '
        Me.txtadd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadd1.Location = New System.Drawing.Point(90, 80)
        Me.txtadd1.MaxLength = 75
        Me.txtadd1.Name = "txtadd1"
        Me.txtadd1.Size = New System.Drawing.Size(234, 20)
        Me.txtadd1.TabIndex = 4
        '
        'txtplace
        '
        Me.txtplace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtplace.Location = New System.Drawing.Point(90, 106)
        Me.txtplace.MaxLength = 75
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(234, 20)
        Me.txtplace.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(48, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Place"
        '
        'txtphone
        '
        Me.txtphone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtphone.Location = New System.Drawing.Point(90, 133)
        Me.txtphone.MaxLength = 75
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(234, 20)
        Me.txtphone.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(44, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Phone"
        '
        'txtemail
        '
        Me.txtemail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtemail.Location = New System.Drawing.Point(90, 161)
        Me.txtemail.MaxLength = 75
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(234, 20)
        Me.txtemail.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(47, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Email"
        '
        'ButSave
        '
        Me.ButSave.FlatAppearance.BorderSize = 0
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.ForeColor = System.Drawing.Color.Black
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSave.ImageIndex = 0
        Me.ButSave.ImageList = Me.ImageList1
        Me.ButSave.Location = New System.Drawing.Point(137, 200)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(64, 22)
        Me.ButSave.TabIndex = 13
        Me.ButSave.Text = "&SAVE"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButSave.UseVisualStyleBackColor = True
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
        Me.Button1.ImageIndex = 4
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(207, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 22)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "E&XIT"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(7, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(616, 402)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage1.Controls.Add(Me.BrowseLinkLabel)
        Me.TabPage1.Controls.Add(Me.DeleteLinkLabel)
        Me.TabPage1.Controls.Add(Me.LogoPictureBox)
        Me.TabPage1.Controls.Add(Me.txtSCHOOL)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.ButSave)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtemail)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.txtadd)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtmedium)
        Me.TabPage1.Controls.Add(Me.ListView7)
        Me.TabPage1.Controls.Add(Me.txtadd1)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.txtphone)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtplace)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(608, 376)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SCHOOL"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BrowseLinkLabel
        '
        Me.BrowseLinkLabel.AutoSize = True
        Me.BrowseLinkLabel.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.BrowseLinkLabel.Location = New System.Drawing.Point(393, 98)
        Me.BrowseLinkLabel.Name = "BrowseLinkLabel"
        Me.BrowseLinkLabel.Size = New System.Drawing.Size(50, 16)
        Me.BrowseLinkLabel.TabIndex = 12
        Me.BrowseLinkLabel.TabStop = True
        Me.BrowseLinkLabel.Text = "Browse"
        Me.BrowseLinkLabel.Visible = False
        '
        'DeleteLinkLabel
        '
        Me.DeleteLinkLabel.AutoSize = True
        Me.DeleteLinkLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteLinkLabel.Location = New System.Drawing.Point(340, 98)
        Me.DeleteLinkLabel.Name = "DeleteLinkLabel"
        Me.DeleteLinkLabel.Size = New System.Drawing.Size(38, 16)
        Me.DeleteLinkLabel.TabIndex = 11
        Me.DeleteLinkLabel.TabStop = True
        Me.DeleteLinkLabel.Text = "Clear"
        Me.DeleteLinkLabel.Visible = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Location = New System.Drawing.Point(343, 28)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(100, 67)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 78
        Me.LogoPictureBox.TabStop = False
        Me.LogoPictureBox.Visible = False
        '
        'txtmedium
        '
        Me.txtmedium.Location = New System.Drawing.Point(466, 161)
        Me.txtmedium.Name = "txtmedium"
        Me.txtmedium.Size = New System.Drawing.Size(121, 20)
        Me.txtmedium.TabIndex = 16
        '
        'ListView7
        '
        Me.ListView7.AllowColumnReorder = True
        Me.ListView7.AllowDrop = True
        Me.ListView7.BackColor = System.Drawing.Color.White
        Me.ListView7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8})
        Me.ListView7.ContextMenuStrip = Me.ContextMenuStrip5
        Me.ListView7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView7.FullRowSelect = True
        Me.ListView7.GridLines = True
        Me.ListView7.Location = New System.Drawing.Point(466, 21)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(121, 132)
        Me.ListView7.TabIndex = 15
        Me.ListView7.UseCompatibleStateImageBehavior = False
        Me.ListView7.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "MEDIUMS"
        Me.ColumnHeader8.Width = 120
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem4.Text = "Delete"
        '
        'Button6
        '
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.ImageIndex = 0
        Me.Button6.ImageList = Me.ImageList1
        Me.Button6.Location = New System.Drawing.Point(466, 187)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 22)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "&SAVE"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage2.Controls.Add(Me.SectionDataGridView)
        Me.TabPage2.Controls.Add(Me.ClassDataGridView)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.txtsec)
        Me.TabPage2.Controls.Add(Me.txtyear)
        Me.TabPage2.Controls.Add(Me.ListView3)
        Me.TabPage2.Controls.Add(Me.ListView2)
        Me.TabPage2.Controls.Add(Me.txtgrp)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(608, 376)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CLASSES"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SectionDataGridView
        '
        Me.SectionDataGridView.AllowUserToDeleteRows = False
        Me.SectionDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SectionDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        Me.SectionDataGridView.ContextMenuStrip = Me.ContextMenuStrip3
        Me.SectionDataGridView.Location = New System.Drawing.Point(268, 22)
        Me.SectionDataGridView.Name = "SectionDataGridView"
        Me.SectionDataGridView.RowHeadersWidth = 21
        Me.SectionDataGridView.Size = New System.Drawing.Size(144, 204)
        Me.SectionDataGridView.TabIndex = 3
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "sec"
        Me.DataGridViewTextBoxColumn3.HeaderText = "SECTION"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem2.Text = "Delete"
        '
        'ClassDataGridView
        '
        Me.ClassDataGridView.AllowUserToDeleteRows = False
        Me.ClassDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ClassDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5})
        Me.ClassDataGridView.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ClassDataGridView.Location = New System.Drawing.Point(10, 22)
        Me.ClassDataGridView.Name = "ClassDataGridView"
        Me.ClassDataGridView.RowHeadersWidth = 21
        Me.ClassDataGridView.Size = New System.Drawing.Size(242, 299)
        Me.ClassDataGridView.TabIndex = 0
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CLS"
        Me.DataGridViewTextBoxColumn5.HeaderText = "CLASS"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 195
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem1.Text = "Delete"
        '
        'Button5
        '
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.ImageIndex = 4
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(186, 329)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 22)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "E&XIT"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtsec
        '
        Me.txtsec.Location = New System.Drawing.Point(427, 163)
        Me.txtsec.Name = "txtsec"
        Me.txtsec.Size = New System.Drawing.Size(123, 20)
        Me.txtsec.TabIndex = 40
        Me.txtsec.Visible = False
        '
        'txtyear
        '
        Me.txtyear.Location = New System.Drawing.Point(525, 288)
        Me.txtyear.Name = "txtyear"
        Me.txtyear.Size = New System.Drawing.Size(123, 20)
        Me.txtyear.TabIndex = 39
        Me.txtyear.Visible = False
        '
        'ListView3
        '
        Me.ListView3.AllowColumnReorder = True
        Me.ListView3.AllowDrop = True
        Me.ListView3.BackColor = System.Drawing.Color.White
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.ListView3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(434, 6)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(123, 132)
        Me.ListView3.TabIndex = 38
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.ListView3.Visible = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "SECTION"
        Me.ColumnHeader2.Width = 120
        '
        'ListView2
        '
        Me.ListView2.AllowColumnReorder = True
        Me.ListView2.AllowDrop = True
        Me.ListView2.BackColor = System.Drawing.Color.White
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(524, 78)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(123, 204)
        Me.ListView2.TabIndex = 37
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "CLASS"
        Me.ColumnHeader1.Width = 120
        '
        'txtgrp
        '
        Me.txtgrp.Location = New System.Drawing.Point(564, 273)
        Me.txtgrp.Name = "txtgrp"
        Me.txtgrp.Size = New System.Drawing.Size(92, 20)
        Me.txtgrp.TabIndex = 36
        Me.txtgrp.Visible = False
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(563, 132)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(92, 132)
        Me.ListView1.TabIndex = 35
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "GROUP"
        Me.ColumnHeader3.Width = 90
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
        'Button4
        '
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.ImageIndex = 0
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(268, 232)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 22)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "&SAVE"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.ImageIndex = 0
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(10, 329)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 22)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "&SAVE"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageIndex = 0
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(577, 299)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 22)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "&SAVE"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage3.Controls.Add(Me.SubjectListDataGridView)
        Me.TabPage3.Controls.Add(Me.SaveSubjectButton)
        Me.TabPage3.Controls.Add(Me.SubjectTextBox)
        Me.TabPage3.Controls.Add(Me.ShortNameTextBox)
        Me.TabPage3.Controls.Add(Me.SubjectsListView)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(608, 376)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SUBJECTS"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage4.Controls.Add(Me.txtacdyr)
        Me.TabPage4.Controls.Add(Me.DateTimePicker2)
        Me.TabPage4.Controls.Add(Me.DateTimePicker1)
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.TabPage4.Controls.Add(Me.ListView6)
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(608, 376)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ACADEMIC YEAR"
        Me.TabPage4.ToolTipText = "GRADE FOR MARKS PERCENTAGE"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtacdyr
        '
        Me.txtacdyr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtacdyr.FormattingEnabled = True
        Me.txtacdyr.Items.AddRange(New Object() {"1995-96", "1996-97", "1997-98", "1998-99", "1999-00", "2000-01", "2001-02", "2002-03", "2003-04", "2004-05", "2005-06", "2006-07", "2007-08", "2008-09", "2009-10", "2010-11", "2011-12", "2012-13", "2013-14", "2014-15", "2015-16", "2016-17", "2017-18", "2018-19", "2019-20", "2020-21"})
        Me.txtacdyr.Location = New System.Drawing.Point(99, 162)
        Me.txtacdyr.Name = "txtacdyr"
        Me.txtacdyr.Size = New System.Drawing.Size(102, 21)
        Me.txtacdyr.TabIndex = 1
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(292, 162)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(88, 20)
        Me.DateTimePicker2.TabIndex = 3
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(202, 162)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(89, 20)
        Me.DateTimePicker1.TabIndex = 2
        '
        'Button10
        '
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.ImageIndex = 4
        Me.Button10.ImageList = Me.ImageList1
        Me.Button10.Location = New System.Drawing.Point(247, 205)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(61, 22)
        Me.Button10.TabIndex = 5
        Me.Button10.Text = "E&XIT"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = True
        '
        'ListView6
        '
        Me.ListView6.AllowColumnReorder = True
        Me.ListView6.AllowDrop = True
        Me.ListView6.BackColor = System.Drawing.Color.White
        Me.ListView6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader9})
        Me.ListView6.ContextMenuStrip = Me.ContextMenuStrip6
        Me.ListView6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView6.FullRowSelect = True
        Me.ListView6.GridLines = True
        Me.ListView6.Location = New System.Drawing.Point(99, 29)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(282, 132)
        Me.ListView6.TabIndex = 0
        Me.ListView6.UseCompatibleStateImageBehavior = False
        Me.ListView6.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ACADEMIC YR"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "FIRST DAY"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "LAST  DAY"
        Me.ColumnHeader9.Width = 90
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem5.Text = "Delete"
        '
        'Button7
        '
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.ImageIndex = 0
        Me.Button7.ImageList = Me.ImageList1
        Me.Button7.Location = New System.Drawing.Point(179, 205)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(62, 22)
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "&SAVE"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage5.Controls.Add(Me.MarksGradeDataGridView)
        Me.TabPage5.Controls.Add(Me.Button8)
        Me.TabPage5.Controls.Add(Me.Button11)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(608, 376)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "GRADES"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'MarksGradeDataGridView
        '
        Me.MarksGradeDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MarksGradeDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.MarksGradeDataGridView.Location = New System.Drawing.Point(10, 22)
        Me.MarksGradeDataGridView.Name = "MarksGradeDataGridView"
        Me.MarksGradeDataGridView.RowHeadersWidth = 21
        Me.MarksGradeDataGridView.Size = New System.Drawing.Size(262, 299)
        Me.MarksGradeDataGridView.TabIndex = 0
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "MARKSPERfrom"
        Me.DataGridViewTextBoxColumn7.HeaderText = "MARKS PERCENT FROM"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "marksperto"
        Me.DataGridViewTextBoxColumn8.HeaderText = "MARKS PERCENT TO"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "GRAD"
        Me.DataGridViewTextBoxColumn9.HeaderText = "GRADE"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'Button8
        '
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.ImageIndex = 0
        Me.Button8.ImageList = Me.ImageList1
        Me.Button8.Location = New System.Drawing.Point(10, 329)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 22)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "&SAVE"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.ImageIndex = 4
        Me.Button11.ImageList = Me.ImageList1
        Me.Button11.Location = New System.Drawing.Point(206, 329)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(66, 22)
        Me.Button11.TabIndex = 2
        Me.Button11.Text = "E&XIT"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.cmbmedium)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.cmbyear)
        Me.TabPage6.Controls.Add(Me.ClassSubjectCheckAllLinkLabel)
        Me.TabPage6.Controls.Add(Me.ClassSubjectsListView)
        Me.TabPage6.Controls.Add(Me.MoveCheckedButton)
        Me.TabPage6.Controls.Add(Me.MoveAllButton)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.SaveAsClassesListView)
        Me.TabPage6.Controls.Add(Me.SubjectsDataGridView)
        Me.TabPage6.Controls.Add(Me.ButSubject)
        Me.TabPage6.Controls.Add(Me.Button9)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(608, 376)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "CLASS SUBJECTS"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage7.Controls.Add(Me.Label21)
        Me.TabPage7.Controls.Add(Me.MediumComboBox)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Controls.Add(Me.ClassComboBox)
        Me.TabPage7.Controls.Add(Me.Label15)
        Me.TabPage7.Controls.Add(Me.ExamNameTextBox)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.MaxMarksTextBox)
        Me.TabPage7.Controls.Add(Me.GradesDataGridView)
        Me.TabPage7.Controls.Add(Me.CopyToLabel)
        Me.TabPage7.Controls.Add(Me.SaveAsClasses2ListView)
        Me.TabPage7.Controls.Add(Me.SaveExamNamesButton)
        Me.TabPage7.Controls.Add(Me.ClearExamNamesButton)
        Me.TabPage7.Controls.Add(Me.ExamsDeleteButton)
        Me.TabPage7.Controls.Add(Me.ExamsDataGridView)
        Me.TabPage7.Controls.Add(Me.Label17)
        Me.TabPage7.Controls.Add(Me.MediumETComboBox)
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.ClassETComboBox)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(608, 376)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "EXAM NAMES"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.YearETComboBox)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.ExamTypeTextBox)
        Me.TabPage8.Controls.Add(Me.Button12)
        Me.TabPage8.Controls.Add(Me.Button13)
        Me.TabPage8.Controls.Add(Me.Button14)
        Me.TabPage8.Controls.Add(Me.ExamTypesListView)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(608, 376)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "EXAM TYPES"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'SubjectListDataGridView
        '
        Me.SubjectListDataGridView.AllowUserToDeleteRows = False
        Me.SubjectListDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SubjectListDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.ShortName1})
        Me.SubjectListDataGridView.ContextMenuStrip = Me.SubjectsContextMenuStrip
        Me.SubjectListDataGridView.Location = New System.Drawing.Point(10, 22)
        Me.SubjectListDataGridView.Name = "SubjectListDataGridView"
        Me.SubjectListDataGridView.RowHeadersWidth = 21
        Me.SubjectListDataGridView.Size = New System.Drawing.Size(302, 299)
        Me.SubjectListDataGridView.TabIndex = 0
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "SubjectName"
        Me.DataGridViewTextBoxColumn6.HeaderText = "SUBJECT NAME"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 195
        '
        'ShortName1
        '
        Me.ShortName1.DataPropertyName = "ShortName"
        Me.ShortName1.HeaderText = "SHORT NAME"
        Me.ShortName1.Name = "ShortName1"
        Me.ShortName1.Width = 60
        '
        'SubjectsContextMenuStrip
        '
        Me.SubjectsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem2})
        Me.SubjectsContextMenuStrip.Name = "SubjectsContextMenuStrip"
        Me.SubjectsContextMenuStrip.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem2
        '
        Me.DeleteToolStripMenuItem2.Name = "DeleteToolStripMenuItem2"
        Me.DeleteToolStripMenuItem2.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem2.Text = "Delete"
        '
        'ShortNameTextBox
        '
        Me.ShortNameTextBox.Location = New System.Drawing.Point(507, 478)
        Me.ShortNameTextBox.MaxLength = 3
        Me.ShortNameTextBox.Name = "ShortNameTextBox"
        Me.ShortNameTextBox.Size = New System.Drawing.Size(65, 20)
        Me.ShortNameTextBox.TabIndex = 43
        Me.ShortNameTextBox.Visible = False
        '
        'SubjectTextBox
        '
        Me.SubjectTextBox.Location = New System.Drawing.Point(478, 478)
        Me.SubjectTextBox.Name = "SubjectTextBox"
        Me.SubjectTextBox.Size = New System.Drawing.Size(190, 20)
        Me.SubjectTextBox.TabIndex = 42
        Me.SubjectTextBox.Visible = False
        '
        'SubjectsListView
        '
        Me.SubjectsListView.AllowColumnReorder = True
        Me.SubjectsListView.AllowDrop = True
        Me.SubjectsListView.BackColor = System.Drawing.Color.White
        Me.SubjectsListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SubjectsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader15})
        Me.SubjectsListView.ContextMenuStrip = Me.SubjectsContextMenuStrip
        Me.SubjectsListView.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubjectsListView.FullRowSelect = True
        Me.SubjectsListView.GridLines = True
        Me.SubjectsListView.Location = New System.Drawing.Point(507, 478)
        Me.SubjectsListView.Name = "SubjectsListView"
        Me.SubjectsListView.Size = New System.Drawing.Size(262, 204)
        Me.SubjectsListView.TabIndex = 41
        Me.SubjectsListView.UseCompatibleStateImageBehavior = False
        Me.SubjectsListView.View = System.Windows.Forms.View.Details
        Me.SubjectsListView.Visible = False
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "SUBJECT"
        Me.ColumnHeader13.Width = 231
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "id"
        Me.ColumnHeader15.Width = 0
        '
        'SaveSubjectButton
        '
        Me.SaveSubjectButton.FlatAppearance.BorderSize = 0
        Me.SaveSubjectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveSubjectButton.ForeColor = System.Drawing.Color.Black
        Me.SaveSubjectButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveSubjectButton.ImageIndex = 0
        Me.SaveSubjectButton.ImageList = Me.ImageList1
        Me.SaveSubjectButton.Location = New System.Drawing.Point(10, 329)
        Me.SaveSubjectButton.Name = "SaveSubjectButton"
        Me.SaveSubjectButton.Size = New System.Drawing.Size(64, 22)
        Me.SaveSubjectButton.TabIndex = 1
        Me.SaveSubjectButton.Text = "&SAVE"
        Me.SaveSubjectButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveSubjectButton.UseVisualStyleBackColor = True
        '
        'SaveAsClassesListView
        '
        Me.SaveAsClassesListView.CheckBoxes = True
        Me.SaveAsClassesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16})
        Me.SaveAsClassesListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SaveAsClassesListView.Location = New System.Drawing.Point(10, 259)
        Me.SaveAsClassesListView.Name = "SaveAsClassesListView"
        Me.SaveAsClassesListView.Size = New System.Drawing.Size(144, 100)
        Me.SaveAsClassesListView.TabIndex = 9
        Me.SaveAsClassesListView.UseCompatibleStateImageBehavior = False
        Me.SaveAsClassesListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "ClassName"
        Me.ColumnHeader16.Width = 115
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 243)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Copy To Classes:"
        '
        'MoveAllButton
        '
        Me.MoveAllButton.FlatAppearance.BorderSize = 0
        Me.MoveAllButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveAllButton.ForeColor = System.Drawing.Color.Black
        Me.MoveAllButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MoveAllButton.ImageIndex = 0
        Me.MoveAllButton.Location = New System.Drawing.Point(160, 118)
        Me.MoveAllButton.Name = "MoveAllButton"
        Me.MoveAllButton.Size = New System.Drawing.Size(28, 22)
        Me.MoveAllButton.TabIndex = 7
        Me.MoveAllButton.Text = ">>>"
        Me.MoveAllButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MoveAllButton.UseVisualStyleBackColor = True
        '
        'MoveCheckedButton
        '
        Me.MoveCheckedButton.FlatAppearance.BorderSize = 0
        Me.MoveCheckedButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveCheckedButton.ForeColor = System.Drawing.Color.Black
        Me.MoveCheckedButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MoveCheckedButton.ImageIndex = 0
        Me.MoveCheckedButton.Location = New System.Drawing.Point(160, 90)
        Me.MoveCheckedButton.Name = "MoveCheckedButton"
        Me.MoveCheckedButton.Size = New System.Drawing.Size(28, 22)
        Me.MoveCheckedButton.TabIndex = 6
        Me.MoveCheckedButton.Text = ">"
        Me.MoveCheckedButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MoveCheckedButton.UseVisualStyleBackColor = True
        '
        'SubjectsDataGridView
        '
        Me.SubjectsDataGridView.AllowUserToAddRows = False
        Me.SubjectsDataGridView.AllowUserToDeleteRows = False
        Me.SubjectsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SubjectsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cls_id, Me.subject, Me.ShortName, Me.PassMarks, Me.MaxMarks, Me.orderNo, Me.IncInPer, Me.nopweek, Me.priority, Me.id1})
        Me.SubjectsDataGridView.ContextMenuStrip = Me.ClassSubjectsContextMenuStrip
        Me.SubjectsDataGridView.Location = New System.Drawing.Point(194, 40)
        Me.SubjectsDataGridView.Name = "SubjectsDataGridView"
        Me.SubjectsDataGridView.RowHeadersWidth = 21
        Me.SubjectsDataGridView.Size = New System.Drawing.Size(396, 251)
        Me.SubjectsDataGridView.TabIndex = 10
        '
        'cls_id
        '
        Me.cls_id.DataPropertyName = "YR"
        Me.cls_id.HeaderText = "cls_id"
        Me.cls_id.Name = "cls_id"
        Me.cls_id.Visible = False
        '
        'subject
        '
        Me.subject.DataPropertyName = "SUBJECT"
        Me.subject.HeaderText = "Subject"
        Me.subject.Name = "subject"
        Me.subject.ReadOnly = True
        Me.subject.Width = 195
        '
        'ShortName
        '
        Me.ShortName.DataPropertyName = "ShortName"
        Me.ShortName.HeaderText = "Short Name"
        Me.ShortName.Name = "ShortName"
        Me.ShortName.Visible = False
        Me.ShortName.Width = 50
        '
        'PassMarks
        '
        Me.PassMarks.DataPropertyName = "passMarks"
        Me.PassMarks.HeaderText = "Pass Mark(%)"
        Me.PassMarks.Name = "PassMarks"
        Me.PassMarks.Width = 55
        '
        'MaxMarks
        '
        Me.MaxMarks.DataPropertyName = "MaxMarks"
        Me.MaxMarks.HeaderText = "Max Marks"
        Me.MaxMarks.Name = "MaxMarks"
        Me.MaxMarks.Visible = False
        Me.MaxMarks.Width = 45
        '
        'orderNo
        '
        Me.orderNo.DataPropertyName = "orderNo"
        Me.orderNo.HeaderText = "Order No"
        Me.orderNo.Name = "orderNo"
        Me.orderNo.Width = 40
        '
        'IncInPer
        '
        Me.IncInPer.DataPropertyName = "IncInPer"
        Me.IncInPer.HeaderText = "Include In Rank"
        Me.IncInPer.Items.AddRange(New Object() {"Y", "N"})
        Me.IncInPer.Name = "IncInPer"
        Me.IncInPer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncInPer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IncInPer.Width = 60
        '
        'nopweek
        '
        Me.nopweek.DataPropertyName = "MEDIUM"
        Me.nopweek.HeaderText = "MEDIUM"
        Me.nopweek.Name = "nopweek"
        Me.nopweek.Visible = False
        Me.nopweek.Width = 70
        '
        'priority
        '
        Me.priority.DataPropertyName = "acyear"
        Me.priority.HeaderText = "acyear"
        Me.priority.Name = "priority"
        Me.priority.Visible = False
        Me.priority.Width = 70
        '
        'id1
        '
        Me.id1.DataPropertyName = "Id"
        Me.id1.HeaderText = "id"
        Me.id1.Name = "id1"
        Me.id1.Visible = False
        '
        'ClassSubjectsContextMenuStrip
        '
        Me.ClassSubjectsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem4})
        Me.ClassSubjectsContextMenuStrip.Name = "ContextMenuStrip8"
        Me.ClassSubjectsContextMenuStrip.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem4
        '
        Me.DeleteToolStripMenuItem4.Name = "DeleteToolStripMenuItem4"
        Me.DeleteToolStripMenuItem4.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem4.Text = "Delete"
        '
        'ClassSubjectsListView
        '
        Me.ClassSubjectsListView.CheckBoxes = True
        Me.ClassSubjectsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader20, Me.ColumnHeader21})
        Me.ClassSubjectsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ClassSubjectsListView.Location = New System.Drawing.Point(10, 56)
        Me.ClassSubjectsListView.Name = "ClassSubjectsListView"
        Me.ClassSubjectsListView.Size = New System.Drawing.Size(144, 179)
        Me.ClassSubjectsListView.TabIndex = 5
        Me.ClassSubjectsListView.UseCompatibleStateImageBehavior = False
        Me.ClassSubjectsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Subject"
        Me.ColumnHeader20.Width = 107
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "SubjectId"
        Me.ColumnHeader21.Width = 0
        '
        'ClassSubjectCheckAllLinkLabel
        '
        Me.ClassSubjectCheckAllLinkLabel.AutoSize = True
        Me.ClassSubjectCheckAllLinkLabel.Location = New System.Drawing.Point(10, 40)
        Me.ClassSubjectCheckAllLinkLabel.Name = "ClassSubjectCheckAllLinkLabel"
        Me.ClassSubjectCheckAllLinkLabel.Size = New System.Drawing.Size(52, 13)
        Me.ClassSubjectCheckAllLinkLabel.TabIndex = 4
        Me.ClassSubjectCheckAllLinkLabel.TabStop = True
        Me.ClassSubjectCheckAllLinkLabel.Text = "Check All"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem3.Text = "Delete"
        '
        'Button9
        '
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.ImageIndex = 4
        Me.Button9.ImageList = Me.ImageList1
        Me.Button9.Location = New System.Drawing.Point(264, 297)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(66, 22)
        Me.Button9.TabIndex = 12
        Me.Button9.Text = "E&XIT"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(597, 478)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Subject"
        Me.Label7.Visible = False
        '
        'ButSubject
        '
        Me.ButSubject.FlatAppearance.BorderSize = 0
        Me.ButSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSubject.ForeColor = System.Drawing.Color.Black
        Me.ButSubject.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSubject.ImageIndex = 0
        Me.ButSubject.ImageList = Me.ImageList1
        Me.ButSubject.Location = New System.Drawing.Point(194, 297)
        Me.ButSubject.Name = "ButSubject"
        Me.ButSubject.Size = New System.Drawing.Size(64, 22)
        Me.ButSubject.TabIndex = 11
        Me.ButSubject.Text = "&SAVE"
        Me.ButSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButSubject.UseVisualStyleBackColor = True
        '
        'cmbyear
        '
        Me.cmbyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbyear.Items.AddRange(New Object() {"", "Ist Year", "IInd Year"})
        Me.cmbyear.Location = New System.Drawing.Point(240, 10)
        Me.cmbyear.Name = "cmbyear"
        Me.cmbyear.Size = New System.Drawing.Size(124, 21)
        Me.cmbyear.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(200, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Class"
        '
        'cmbmedium
        '
        Me.cmbmedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmedium.Items.AddRange(New Object() {"ENGLISH", "TELUGU", "HINDI", ""})
        Me.cmbmedium.Location = New System.Drawing.Point(60, 10)
        Me.cmbmedium.Name = "cmbmedium"
        Me.cmbmedium.Size = New System.Drawing.Size(124, 21)
        Me.cmbmedium.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(10, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Medium"
        '
        'SaveAsClasses2ListView
        '
        Me.SaveAsClasses2ListView.CheckBoxes = True
        Me.SaveAsClasses2ListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17})
        Me.SaveAsClasses2ListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SaveAsClasses2ListView.Location = New System.Drawing.Point(10, 266)
        Me.SaveAsClasses2ListView.Name = "SaveAsClasses2ListView"
        Me.SaveAsClasses2ListView.Size = New System.Drawing.Size(144, 56)
        Me.SaveAsClasses2ListView.TabIndex = 10
        Me.SaveAsClasses2ListView.UseCompatibleStateImageBehavior = False
        Me.SaveAsClasses2ListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "ClassName"
        Me.ColumnHeader17.Width = 115
        '
        'CopyToLabel
        '
        Me.CopyToLabel.AutoSize = True
        Me.CopyToLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyToLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyToLabel.ForeColor = System.Drawing.Color.Black
        Me.CopyToLabel.Location = New System.Drawing.Point(10, 250)
        Me.CopyToLabel.Name = "CopyToLabel"
        Me.CopyToLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyToLabel.Size = New System.Drawing.Size(89, 13)
        Me.CopyToLabel.TabIndex = 9
        Me.CopyToLabel.Text = "Copy To Classes:"
        '
        'MaxMarksTextBox
        '
        Me.MaxMarksTextBox.AllowDecimal = False
        Me.MaxMarksTextBox.Location = New System.Drawing.Point(90, 90)
        Me.MaxMarksTextBox.Name = "MaxMarksTextBox"
        Me.MaxMarksTextBox.Size = New System.Drawing.Size(124, 20)
        Me.MaxMarksTextBox.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(10, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Max.Marks:"
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Items.AddRange(New Object() {"ENGLISH", "TELUGU", "HINDI", ""})
        Me.MediumComboBox.Location = New System.Drawing.Point(90, 10)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(124, 21)
        Me.MediumComboBox.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(10, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Medium"
        '
        'ExamsDeleteButton
        '
        Me.ExamsDeleteButton.Location = New System.Drawing.Point(148, 330)
        Me.ExamsDeleteButton.Name = "ExamsDeleteButton"
        Me.ExamsDeleteButton.Size = New System.Drawing.Size(63, 23)
        Me.ExamsDeleteButton.TabIndex = 13
        Me.ExamsDeleteButton.Text = "Delete"
        Me.ExamsDeleteButton.UseVisualStyleBackColor = True
        Me.ExamsDeleteButton.Visible = False
        '
        'ExamsDataGridView
        '
        Me.ExamsDataGridView.AllowUserToAddRows = False
        Me.ExamsDataGridView.AllowUserToDeleteRows = False
        Me.ExamsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ExamsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.examName, Me.MaxMarks1, Me.EditBut})
        Me.ExamsDataGridView.Location = New System.Drawing.Point(285, 10)
        Me.ExamsDataGridView.Name = "ExamsDataGridView"
        Me.ExamsDataGridView.ReadOnly = True
        Me.ExamsDataGridView.RowHeadersWidth = 21
        Me.ExamsDataGridView.Size = New System.Drawing.Size(305, 246)
        Me.ExamsDataGridView.TabIndex = 14
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'examName
        '
        Me.examName.DataPropertyName = "examName"
        Me.examName.HeaderText = "Exam Name"
        Me.examName.Name = "examName"
        Me.examName.ReadOnly = True
        Me.examName.Width = 150
        '
        'MaxMarks1
        '
        Me.MaxMarks1.DataPropertyName = "maxmarks"
        Me.MaxMarks1.HeaderText = "Max. Marks"
        Me.MaxMarks1.Name = "MaxMarks1"
        Me.MaxMarks1.ReadOnly = True
        Me.MaxMarks1.Width = 50
        '
        'EditBut
        '
        Me.EditBut.DataPropertyName = "Edit"
        Me.EditBut.HeaderText = "Edit"
        Me.EditBut.Name = "EditBut"
        Me.EditBut.ReadOnly = True
        Me.EditBut.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EditBut.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EditBut.Width = 60
        '
        'ClearExamNamesButton
        '
        Me.ClearExamNamesButton.Location = New System.Drawing.Point(79, 330)
        Me.ClearExamNamesButton.Name = "ClearExamNamesButton"
        Me.ClearExamNamesButton.Size = New System.Drawing.Size(63, 23)
        Me.ClearExamNamesButton.TabIndex = 12
        Me.ClearExamNamesButton.Text = "Clear"
        Me.ClearExamNamesButton.UseVisualStyleBackColor = True
        '
        'SaveExamNamesButton
        '
        Me.SaveExamNamesButton.Location = New System.Drawing.Point(10, 330)
        Me.SaveExamNamesButton.Name = "SaveExamNamesButton"
        Me.SaveExamNamesButton.Size = New System.Drawing.Size(63, 23)
        Me.SaveExamNamesButton.TabIndex = 11
        Me.SaveExamNamesButton.Text = "&Save"
        Me.SaveExamNamesButton.UseVisualStyleBackColor = True
        '
        'GradesDataGridView
        '
        Me.GradesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GradesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4})
        Me.GradesDataGridView.Location = New System.Drawing.Point(10, 118)
        Me.GradesDataGridView.Name = "GradesDataGridView"
        Me.GradesDataGridView.RowHeadersVisible = False
        Me.GradesDataGridView.Size = New System.Drawing.Size(228, 126)
        Me.GradesDataGridView.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "PerFrom"
        Me.DataGridViewTextBoxColumn1.HeaderText = "MARKS PERCENT FROM"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "PerTo"
        Me.DataGridViewTextBoxColumn2.HeaderText = "MARKS PERCENT TO"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "gra"
        Me.DataGridViewTextBoxColumn4.HeaderText = "GRADE"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Location = New System.Drawing.Point(90, 37)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(124, 21)
        Me.ClassComboBox.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(10, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Class"
        '
        'ExamNameTextBox
        '
        Me.ExamNameTextBox.Location = New System.Drawing.Point(90, 64)
        Me.ExamNameTextBox.Name = "ExamNameTextBox"
        Me.ExamNameTextBox.Size = New System.Drawing.Size(182, 20)
        Me.ExamNameTextBox.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(10, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Exam Name:"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(220, 68)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(63, 23)
        Me.Button14.TabIndex = 54
        Me.Button14.Text = "Refresh"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(155, 68)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(63, 23)
        Me.Button13.TabIndex = 53
        Me.Button13.Text = "Clear"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'ExamTypesListView
        '
        Me.ExamTypesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.ExamTypesListView.ContextMenuStrip = Me.ContextMenuStrip7
        Me.ExamTypesListView.FullRowSelect = True
        Me.ExamTypesListView.Location = New System.Drawing.Point(90, 98)
        Me.ExamTypesListView.Name = "ExamTypesListView"
        Me.ExamTypesListView.Size = New System.Drawing.Size(256, 126)
        Me.ExamTypesListView.TabIndex = 52
        Me.ExamTypesListView.UseCompatibleStateImageBehavior = False
        Me.ExamTypesListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Id"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Exam Type"
        Me.ColumnHeader10.Width = 233
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "AcYear"
        Me.ColumnHeader11.Width = 0
        '
        'ContextMenuStrip7
        '
        Me.ContextMenuStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem1})
        Me.ContextMenuStrip7.Name = "ContextMenuStrip7"
        Me.ContextMenuStrip7.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(90, 68)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(63, 23)
        Me.Button12.TabIndex = 51
        Me.Button12.Text = "Save"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'ExamTypeTextBox
        '
        Me.ExamTypeTextBox.Location = New System.Drawing.Point(90, 40)
        Me.ExamTypeTextBox.Name = "ExamTypeTextBox"
        Me.ExamTypeTextBox.Size = New System.Drawing.Size(182, 20)
        Me.ExamTypeTextBox.TabIndex = 50
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(10, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 15)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Exam Type:"
        '
        'ClassETComboBox
        '
        Me.ClassETComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassETComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassETComboBox.Location = New System.Drawing.Point(956, 714)
        Me.ClassETComboBox.Name = "ClassETComboBox"
        Me.ClassETComboBox.Size = New System.Drawing.Size(91, 21)
        Me.ClassETComboBox.TabIndex = 48
        Me.ClassETComboBox.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(879, 715)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 15)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Class:"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(879, 688)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 15)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Medium"
        Me.Label17.Visible = False
        '
        'MediumETComboBox
        '
        Me.MediumETComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumETComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumETComboBox.Location = New System.Drawing.Point(956, 687)
        Me.MediumETComboBox.Name = "MediumETComboBox"
        Me.MediumETComboBox.Size = New System.Drawing.Size(91, 21)
        Me.MediumETComboBox.TabIndex = 44
        Me.MediumETComboBox.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(10, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 15)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Ac.Yr."
        '
        'YearETComboBox
        '
        Me.YearETComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YearETComboBox.Enabled = False
        Me.YearETComboBox.Items.AddRange(New Object() {"2006-07", "2007-08", "2008-09", "2009-10", "2010-11", ""})
        Me.YearETComboBox.Location = New System.Drawing.Point(90, 12)
        Me.YearETComboBox.Name = "YearETComboBox"
        Me.YearETComboBox.Size = New System.Drawing.Size(91, 21)
        Me.YearETComboBox.TabIndex = 46
        '
        'MaxMarksContextMenuStrip
        '
        Me.MaxMarksContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem3})
        Me.MaxMarksContextMenuStrip.Name = "MaxMarksContextMenuStrip"
        Me.MaxMarksContextMenuStrip.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem3
        '
        Me.DeleteToolStripMenuItem3.Name = "DeleteToolStripMenuItem3"
        Me.DeleteToolStripMenuItem3.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem3.Text = "Delete"
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 424)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(594, 16)
        Me.MessageLabel.TabIndex = 34
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bitmap Files|*.bmp|Gif Files|*.gif"
        '
        'frmschoolname
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(630, 452)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmschoolname"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SETTINGS"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.SectionDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        CType(Me.ClassDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.MarksGradeDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.ContextMenuStrip6.ResumeLayout(False)
        CType(Me.SubjectListDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubjectsContextMenuStrip.ResumeLayout(False)
        CType(Me.SubjectsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClassSubjectsContextMenuStrip.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        CType(Me.ExamsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GradesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip7.ResumeLayout(False)
        Me.MaxMarksContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtSCHOOL As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtadd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtadd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtmedium As System.Windows.Forms.TextBox
    Friend WithEvents ListView7 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtsec As System.Windows.Forms.TextBox
    Friend WithEvents txtyear As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtgrp As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtacdyr As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ListView6 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip6 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents MarksGradeDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButSubject As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ExamTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ClassETComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
