<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassFeeConcessionMasterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClassFeeConcessionMasterForm))
        Me.AccountsDataGridView = New System.Windows.Forms.DataGridView()
        Me.AccountNameComboBox = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.fee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstsDataGridView = New System.Windows.Forms.DataGridView()
        Me.InstNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DueDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.myId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstAmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.NoofInstTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MediumComboBox = New System.Windows.Forms.ComboBox()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.FirstInstDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ClassComboBox = New System.Windows.Forms.ComboBox()
        Me.FeeNameComboBox = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PickStudentsButton = New System.Windows.Forms.Button()
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox()
        Me.StudentNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox()
        CType(Me.AccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InstsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AccountsDataGridView
        '
        Me.AccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AccountsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountNameComboBox, Me.fee, Me.ID})
        Me.AccountsDataGridView.Location = New System.Drawing.Point(15, 119)
        Me.AccountsDataGridView.Name = "AccountsDataGridView"
        Me.AccountsDataGridView.Size = New System.Drawing.Size(288, 85)
        Me.AccountsDataGridView.TabIndex = 56
        '
        'AccountNameComboBox
        '
        Me.AccountNameComboBox.DataPropertyName = "accountId"
        Me.AccountNameComboBox.HeaderText = "Account Name"
        Me.AccountNameComboBox.Name = "AccountNameComboBox"
        Me.AccountNameComboBox.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AccountNameComboBox.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AccountNameComboBox.Width = 180
        '
        'fee
        '
        Me.fee.DataPropertyName = "fee"
        Me.fee.HeaderText = "Fee"
        Me.fee.Name = "fee"
        Me.fee.Width = 40
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'InstsDataGridView
        '
        Me.InstsDataGridView.AllowUserToAddRows = False
        Me.InstsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.InstsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InstNo, Me.DueDate, Me.Amount, Me.myId})
        Me.InstsDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.InstsDataGridView.Location = New System.Drawing.Point(329, 10)
        Me.InstsDataGridView.Name = "InstsDataGridView"
        Me.InstsDataGridView.Size = New System.Drawing.Size(305, 318)
        Me.InstsDataGridView.TabIndex = 57
        '
        'InstNo
        '
        Me.InstNo.DataPropertyName = "instno"
        Me.InstNo.HeaderText = "Inst.No"
        Me.InstNo.Name = "InstNo"
        Me.InstNo.ReadOnly = True
        Me.InstNo.Width = 50
        '
        'DueDate
        '
        Me.DueDate.DataPropertyName = "duedt"
        Me.DueDate.HeaderText = "DueDate"
        Me.DueDate.Name = "DueDate"
        Me.DueDate.ReadOnly = True
        Me.DueDate.Width = 120
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "amt"
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 70
        '
        'myId
        '
        Me.myId.DataPropertyName = "Id"
        Me.myId.HeaderText = "Id"
        Me.myId.Name = "myId"
        Me.myId.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifyToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(107, 48)
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ModifyToolStripMenuItem.Text = "Modify"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'InstAmountTextBox
        '
        Me.InstAmountTextBox.AllowDecimal = False
        Me.InstAmountTextBox.Enabled = False
        Me.InstAmountTextBox.Location = New System.Drawing.Point(138, 209)
        Me.InstAmountTextBox.Name = "InstAmountTextBox"
        Me.InstAmountTextBox.Size = New System.Drawing.Size(97, 22)
        Me.InstAmountTextBox.TabIndex = 55
        '
        'NoofInstTextBox
        '
        Me.NoofInstTextBox.AllowDecimal = False
        Me.NoofInstTextBox.Location = New System.Drawing.Point(138, 235)
        Me.NoofInstTextBox.Name = "NoofInstTextBox"
        Me.NoofInstTextBox.Size = New System.Drawing.Size(97, 22)
        Me.NoofInstTextBox.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Account Heads:"
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(0, 333)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(649, 16)
        Me.MessageLabel.TabIndex = 52
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(363, 350)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Medium"
        Me.Label6.Visible = False
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MediumComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumComboBox.Location = New System.Drawing.Point(489, 347)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(97, 23)
        Me.MediumComboBox.TabIndex = 36
        Me.MediumComboBox.Visible = False
        '
        'ExitButton
        '
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Black
        Me.ExitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExitButton.ImageIndex = 4
        Me.ExitButton.ImageList = Me.ImageList1
        Me.ExitButton.Location = New System.Drawing.Point(167, 301)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(68, 22)
        Me.ExitButton.TabIndex = 51
        Me.ExitButton.Text = "&EXIT"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.UseVisualStyleBackColor = True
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
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.ImageIndex = 0
        Me.SaveButton.ImageList = Me.ImageList1
        Me.SaveButton.Location = New System.Drawing.Point(15, 301)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(68, 22)
        Me.SaveButton.TabIndex = 49
        Me.SaveButton.Text = "SAVE"
        Me.SaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(363, 378)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Group"
        Me.Label5.Visible = False
        '
        'DeleteButton
        '
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.ForeColor = System.Drawing.Color.Black
        Me.DeleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteButton.ImageIndex = 5
        Me.DeleteButton.ImageList = Me.ImageList1
        Me.DeleteButton.Location = New System.Drawing.Point(89, 301)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 22)
        Me.DeleteButton.TabIndex = 50
        Me.DeleteButton.Text = "&DELETE"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'FirstInstDatePicker
        '
        Me.FirstInstDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstInstDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FirstInstDatePicker.Location = New System.Drawing.Point(138, 262)
        Me.FirstInstDatePicker.Name = "FirstInstDatePicker"
        Me.FirstInstDatePicker.Size = New System.Drawing.Size(97, 21)
        Me.FirstInstDatePicker.TabIndex = 46
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassComboBox.Location = New System.Drawing.Point(489, 403)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(97, 23)
        Me.ClassComboBox.TabIndex = 40
        Me.ClassComboBox.Visible = False
        '
        'FeeNameComboBox
        '
        Me.FeeNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FeeNameComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeeNameComboBox.Location = New System.Drawing.Point(138, 66)
        Me.FeeNameComboBox.Name = "FeeNameComboBox"
        Me.FeeNameComboBox.Size = New System.Drawing.Size(165, 23)
        Me.FeeNameComboBox.TabIndex = 42
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(13, 266)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 15)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "First Inst Starts From:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 238)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "No.of.Inst:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(363, 406)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Class"
        Me.Label4.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(12, 212)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(74, 15)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Inst.Amount:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Fee Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(64, 15)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Admin No:"
        '
        'PickStudentsButton
        '
        Me.PickStudentsButton.Location = New System.Drawing.Point(260, 10)
        Me.PickStudentsButton.Name = "PickStudentsButton"
        Me.PickStudentsButton.Size = New System.Drawing.Size(26, 23)
        Me.PickStudentsButton.TabIndex = 61
        Me.PickStudentsButton.Text = "..."
        Me.PickStudentsButton.UseVisualStyleBackColor = True
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(138, 10)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.Size = New System.Drawing.Size(116, 22)
        Me.AdminNoTextBox.TabIndex = 62
        '
        'StudentNameTextBox
        '
        Me.StudentNameTextBox.Enabled = False
        Me.StudentNameTextBox.Location = New System.Drawing.Point(138, 38)
        Me.StudentNameTextBox.Name = "StudentNameTextBox"
        Me.StudentNameTextBox.Size = New System.Drawing.Size(165, 22)
        Me.StudentNameTextBox.TabIndex = 64
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 15)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Student Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(107, 364)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 15)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Academic Year"
        Me.Label7.Visible = False
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(234, 361)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(116, 23)
        Me.AcademicYearComboBox.TabIndex = 66
        Me.AcademicYearComboBox.Visible = False
        '
        'ClassFeeConcessionMasterForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(649, 349)
        Me.Controls.Add(Me.StudentNameTextBox)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.AdminNoTextBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PickStudentsButton)
        Me.Controls.Add(Me.InstsDataGridView)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.AccountsDataGridView)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.InstAmountTextBox)
        Me.Controls.Add(Me.NoofInstTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.FirstInstDatePicker)
        Me.Controls.Add(Me.FeeNameComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label34)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassFeeConcessionMasterForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Class Fee Concession Master"
        CType(Me.AccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InstsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AccountsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents AccountNameComboBox As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents fee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents InstAmountTextBox As NumericControl.NumericTextBox
    Friend WithEvents NoofInstTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents FirstInstDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FeeNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PickStudentsButton As System.Windows.Forms.Button
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StudentNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents InstNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents myId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
End Class
