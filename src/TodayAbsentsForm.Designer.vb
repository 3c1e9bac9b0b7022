<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TodayAbsentsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TodayAbsentsForm))
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChkOption = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rollNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class_Sec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdminNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ViewButton = New System.Windows.Forms.Button
        Me.SMSButton = New System.Windows.Forms.Button
        Me.EmailButton = New System.Windows.Forms.Button
        Me.ChkUnCheckBox = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AbsentsComboBox = New System.Windows.Forms.ComboBox
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Location = New System.Drawing.Point(68, 15)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(87, 24)
        Me.ClassComboBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Class:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.Location = New System.Drawing.Point(202, 14)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(46, 24)
        Me.SectionComboBox.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(165, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Sec:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(259, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Date"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Checked = False
        Me.tDateTimePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(295, 16)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(92, 20)
        Me.tDateTimePicker.TabIndex = 5
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.ChkOption, Me.admin_no1, Me.rollNo, Me.StudentName, Me.Class_Sec, Me.AdminNo1})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(15, 76)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(567, 331)
        Me.StudentsDataGridView.TabIndex = 10
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'ChkOption
        '
        Me.ChkOption.DataPropertyName = "ChkOption"
        Me.ChkOption.FalseValue = "N"
        Me.ChkOption.HeaderText = ""
        Me.ChkOption.Name = "ChkOption"
        Me.ChkOption.TrueValue = "Y"
        Me.ChkOption.Width = 30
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
        Me.StudentName.Width = 250
        '
        'Class_Sec
        '
        Me.Class_Sec.DataPropertyName = "Class_Sec"
        Me.Class_Sec.HeaderText = "Class"
        Me.Class_Sec.Name = "Class_Sec"
        Me.Class_Sec.ReadOnly = True
        Me.Class_Sec.Width = 80
        '
        'AdminNo1
        '
        Me.AdminNo1.DataPropertyName = "admin_no"
        Me.AdminNo1.HeaderText = "Admin.No"
        Me.AdminNo1.Name = "AdminNo1"
        Me.AdminNo1.Visible = False
        Me.AdminNo1.Width = 80
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "New_Doc 3_1.bmp")
        Me.ImageList1.Images.SetKeyName(1, "NOTEPAD.GIF")
        Me.ImageList1.Images.SetKeyName(2, "New_Doc 3_4.bmp")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'PrintButton
        '
        Me.PrintButton.FlatAppearance.BorderSize = 0
        Me.PrintButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.ForeColor = System.Drawing.Color.Black
        Me.PrintButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintButton.ImageIndex = 2
        Me.PrintButton.ImageList = Me.ImageList1
        Me.PrintButton.Location = New System.Drawing.Point(479, 14)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(69, 22)
        Me.PrintButton.TabIndex = 7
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
        Me.ViewButton.ImageList = Me.ImageList1
        Me.ViewButton.Location = New System.Drawing.Point(404, 15)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(69, 22)
        Me.ViewButton.TabIndex = 6
        Me.ViewButton.Text = "VIEW"
        Me.ViewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'SMSButton
        '
        Me.SMSButton.Enabled = False
        Me.SMSButton.FlatAppearance.BorderSize = 0
        Me.SMSButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSButton.ForeColor = System.Drawing.Color.Black
        Me.SMSButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SMSButton.ImageIndex = 2
        Me.SMSButton.ImageList = Me.ImageList1
        Me.SMSButton.Location = New System.Drawing.Point(479, 43)
        Me.SMSButton.Name = "SMSButton"
        Me.SMSButton.Size = New System.Drawing.Size(69, 22)
        Me.SMSButton.TabIndex = 9
        Me.SMSButton.Text = "SMS"
        Me.SMSButton.UseVisualStyleBackColor = True
        Me.SMSButton.Visible = False
        '
        'EmailButton
        '
        Me.EmailButton.Enabled = False
        Me.EmailButton.FlatAppearance.BorderSize = 0
        Me.EmailButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailButton.ForeColor = System.Drawing.Color.Black
        Me.EmailButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EmailButton.ImageIndex = 1
        Me.EmailButton.ImageList = Me.ImageList1
        Me.EmailButton.Location = New System.Drawing.Point(404, 43)
        Me.EmailButton.Name = "EmailButton"
        Me.EmailButton.Size = New System.Drawing.Size(69, 22)
        Me.EmailButton.TabIndex = 8
        Me.EmailButton.Text = "EMAIL"
        Me.EmailButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmailButton.UseVisualStyleBackColor = True
        Me.EmailButton.Visible = False
        '
        'ChkUnCheckBox
        '
        Me.ChkUnCheckBox.AutoSize = True
        Me.ChkUnCheckBox.Location = New System.Drawing.Point(15, 410)
        Me.ChkUnCheckBox.Name = "ChkUnCheckBox"
        Me.ChkUnCheckBox.Size = New System.Drawing.Size(83, 20)
        Me.ChkUnCheckBox.TabIndex = 11
        Me.ChkUnCheckBox.Text = "Check All"
        Me.ChkUnCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Absents:"
        '
        'AbsentsComboBox
        '
        Me.AbsentsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AbsentsComboBox.Items.AddRange(New Object() {"AM Only", "PM Only", "AM and PM", "AM or PM"})
        Me.AbsentsComboBox.Location = New System.Drawing.Point(68, 46)
        Me.AbsentsComboBox.Name = "AbsentsComboBox"
        Me.AbsentsComboBox.Size = New System.Drawing.Size(100, 24)
        Me.AbsentsComboBox.TabIndex = 13
        '
        'TodayAbsentsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(596, 442)
        Me.Controls.Add(Me.AbsentsComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkUnCheckBox)
        Me.Controls.Add(Me.SMSButton)
        Me.Controls.Add(Me.EmailButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TodayAbsentsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TODAY ABSENTS"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents SMSButton As System.Windows.Forms.Button
    Friend WithEvents EmailButton As System.Windows.Forms.Button
    Friend WithEvents ChkUnCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AbsentsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkOption As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rollNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Class_Sec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdminNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
