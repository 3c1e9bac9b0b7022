<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbsentsBetweenSMSForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbsentsBetweenSMSForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TotalNoofMessagesLabel = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.ViewButton = New System.Windows.Forms.Button()
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkOption = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StudentName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MobileLabel = New System.Windows.Forms.Label()
        Me.MobileComboBox = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.EditMessageCheckBox = New System.Windows.Forms.CheckBox()
        Me.FailedLabel = New System.Windows.Forms.Label()
        Me.SentMessagesLabel = New System.Windows.Forms.Label()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Preview:"
        '
        'TotalNoofMessagesLabel
        '
        Me.TotalNoofMessagesLabel.AutoSize = True
        Me.TotalNoofMessagesLabel.BackColor = System.Drawing.Color.Transparent
        Me.TotalNoofMessagesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalNoofMessagesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TotalNoofMessagesLabel.Location = New System.Drawing.Point(12, 425)
        Me.TotalNoofMessagesLabel.Name = "TotalNoofMessagesLabel"
        Me.TotalNoofMessagesLabel.Size = New System.Drawing.Size(129, 15)
        Me.TotalNoofMessagesLabel.TabIndex = 4
        Me.TotalNoofMessagesLabel.Text = "Total No of Messages:"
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
        'PrintButton
        '
        Me.PrintButton.FlatAppearance.BorderSize = 0
        Me.PrintButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.ForeColor = System.Drawing.Color.Black
        Me.PrintButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintButton.ImageIndex = 4
        Me.PrintButton.ImageList = Me.ImageList1
        Me.PrintButton.Location = New System.Drawing.Point(310, 451)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(81, 22)
        Me.PrintButton.TabIndex = 10
        Me.PrintButton.Text = "CANCEL"
        Me.PrintButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ViewButton
        '
        Me.ViewButton.FlatAppearance.BorderSize = 0
        Me.ViewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewButton.ForeColor = System.Drawing.Color.Black
        Me.ViewButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewButton.ImageIndex = 7
        Me.ViewButton.ImageList = Me.ImageList1
        Me.ViewButton.Location = New System.Drawing.Point(207, 451)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(97, 22)
        Me.ViewButton.TabIndex = 9
        Me.ViewButton.Text = "SEND NOW"
        Me.ViewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.ChkOption, Me.StudentName, Me.StudentName1, Me.Message, Me.admin_no1, Me.Status})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(12, 106)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(628, 313)
        Me.StudentsDataGridView.TabIndex = 3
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
        'StudentName
        '
        Me.StudentName.DataPropertyName = "admin_no1"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StudentName.DefaultCellStyle = DataGridViewCellStyle1
        Me.StudentName.HeaderText = "Admin No"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 90
        '
        'StudentName1
        '
        Me.StudentName1.DataPropertyName = "StudentName"
        Me.StudentName1.HeaderText = "Student Name"
        Me.StudentName1.Name = "StudentName1"
        Me.StudentName1.ReadOnly = True
        Me.StudentName1.Width = 250
        '
        'Message
        '
        Me.Message.DataPropertyName = "Message"
        Me.Message.HeaderText = "Message"
        Me.Message.Name = "Message"
        Me.Message.Visible = False
        Me.Message.Width = 250
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "mobile"
        Me.admin_no1.HeaderText = "Mobile"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 90
        '
        'Status
        '
        Me.Status.DataPropertyName = "status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.BackColor = System.Drawing.Color.Transparent
        Me.MobileLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MobileLabel.Location = New System.Drawing.Point(456, 430)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(48, 15)
        Me.MobileLabel.TabIndex = 7
        Me.MobileLabel.Text = "Mobile:"
        '
        'MobileComboBox
        '
        Me.MobileComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobileComboBox.FormattingEnabled = True
        Me.MobileComboBox.Location = New System.Drawing.Point(510, 427)
        Me.MobileComboBox.Name = "MobileComboBox"
        Me.MobileComboBox.Size = New System.Drawing.Size(130, 24)
        Me.MobileComboBox.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.Location = New System.Drawing.Point(15, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(625, 58)
        Me.TextBox1.TabIndex = 1
        '
        'EditMessageCheckBox
        '
        Me.EditMessageCheckBox.AutoSize = True
        Me.EditMessageCheckBox.Location = New System.Drawing.Point(13, 86)
        Me.EditMessageCheckBox.Name = "EditMessageCheckBox"
        Me.EditMessageCheckBox.Size = New System.Drawing.Size(110, 20)
        Me.EditMessageCheckBox.TabIndex = 2
        Me.EditMessageCheckBox.Text = "Edit Message"
        Me.EditMessageCheckBox.UseVisualStyleBackColor = True
        '
        'FailedLabel
        '
        Me.FailedLabel.AutoSize = True
        Me.FailedLabel.BackColor = System.Drawing.Color.Transparent
        Me.FailedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FailedLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FailedLabel.Location = New System.Drawing.Point(356, 425)
        Me.FailedLabel.Name = "FailedLabel"
        Me.FailedLabel.Size = New System.Drawing.Size(44, 15)
        Me.FailedLabel.TabIndex = 6
        Me.FailedLabel.Text = "Failed:"
        '
        'SentMessagesLabel
        '
        Me.SentMessagesLabel.AutoSize = True
        Me.SentMessagesLabel.BackColor = System.Drawing.Color.Transparent
        Me.SentMessagesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SentMessagesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SentMessagesLabel.Location = New System.Drawing.Point(237, 425)
        Me.SentMessagesLabel.Name = "SentMessagesLabel"
        Me.SentMessagesLabel.Size = New System.Drawing.Size(35, 15)
        Me.SentMessagesLabel.TabIndex = 5
        Me.SentMessagesLabel.Text = "Sent:"
        '
        'AbsentsBetweenSMSForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(654, 482)
        Me.Controls.Add(Me.FailedLabel)
        Me.Controls.Add(Me.SentMessagesLabel)
        Me.Controls.Add(Me.EditMessageCheckBox)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MobileComboBox)
        Me.Controls.Add(Me.MobileLabel)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.TotalNoofMessagesLabel)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AbsentsBetweenSMSForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Absents Between Dates SMS"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TotalNoofMessagesLabel As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents MobileComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents EditMessageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkOption As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Message As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FailedLabel As System.Windows.Forms.Label
    Friend WithEvents SentMessagesLabel As System.Windows.Forms.Label
End Class
