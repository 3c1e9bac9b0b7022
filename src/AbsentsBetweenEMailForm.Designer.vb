<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbsentsBetweenEMailForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbsentsBetweenEMailForm))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.TotalNoofMessagesLabel = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ViewButton = New System.Windows.Forms.Button
        Me.EmailComboBox = New System.Windows.Forms.ComboBox
        Me.MobileLabel = New System.Windows.Forms.Label
        Me.FailedLabel = New System.Windows.Forms.Label
        Me.SentMessagesLabel = New System.Windows.Forms.Label
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChkOption = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.AdminNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmailMessage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Preview = New System.Windows.Forms.DataGridViewButtonColumn
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.ChkOption, Me.AdminNo, Me.StudentName, Me.admin_no1, Me.EmailMessage, Me.Status, Me.Preview})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(8, 12)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(760, 403)
        Me.StudentsDataGridView.TabIndex = 0
        '
        'TotalNoofMessagesLabel
        '
        Me.TotalNoofMessagesLabel.AutoSize = True
        Me.TotalNoofMessagesLabel.BackColor = System.Drawing.Color.Transparent
        Me.TotalNoofMessagesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalNoofMessagesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TotalNoofMessagesLabel.Location = New System.Drawing.Point(8, 421)
        Me.TotalNoofMessagesLabel.Name = "TotalNoofMessagesLabel"
        Me.TotalNoofMessagesLabel.Size = New System.Drawing.Size(102, 15)
        Me.TotalNoofMessagesLabel.TabIndex = 1
        Me.TotalNoofMessagesLabel.Text = "Total No of Mails:"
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
        Me.PrintButton.Location = New System.Drawing.Point(392, 451)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(81, 22)
        Me.PrintButton.TabIndex = 7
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
        Me.ViewButton.Location = New System.Drawing.Point(289, 451)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(97, 22)
        Me.ViewButton.TabIndex = 6
        Me.ViewButton.Text = "SEND NOW"
        Me.ViewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'EmailComboBox
        '
        Me.EmailComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmailComboBox.FormattingEnabled = True
        Me.EmailComboBox.Location = New System.Drawing.Point(501, 420)
        Me.EmailComboBox.Name = "EmailComboBox"
        Me.EmailComboBox.Size = New System.Drawing.Size(266, 24)
        Me.EmailComboBox.TabIndex = 5
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.BackColor = System.Drawing.Color.Transparent
        Me.MobileLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MobileLabel.Location = New System.Drawing.Point(453, 423)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(42, 15)
        Me.MobileLabel.TabIndex = 4
        Me.MobileLabel.Text = "Email:"
        '
        'FailedLabel
        '
        Me.FailedLabel.AutoSize = True
        Me.FailedLabel.BackColor = System.Drawing.Color.Transparent
        Me.FailedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FailedLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FailedLabel.Location = New System.Drawing.Point(317, 421)
        Me.FailedLabel.Name = "FailedLabel"
        Me.FailedLabel.Size = New System.Drawing.Size(44, 15)
        Me.FailedLabel.TabIndex = 3
        Me.FailedLabel.Text = "Failed:"
        '
        'SentMessagesLabel
        '
        Me.SentMessagesLabel.AutoSize = True
        Me.SentMessagesLabel.BackColor = System.Drawing.Color.Transparent
        Me.SentMessagesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SentMessagesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SentMessagesLabel.Location = New System.Drawing.Point(198, 421)
        Me.SentMessagesLabel.Name = "SentMessagesLabel"
        Me.SentMessagesLabel.Size = New System.Drawing.Size(35, 15)
        Me.SentMessagesLabel.TabIndex = 2
        Me.SentMessagesLabel.Text = "Sent:"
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
        'AdminNo
        '
        Me.AdminNo.DataPropertyName = "admin_no1"
        Me.AdminNo.HeaderText = "Admin No"
        Me.AdminNo.Name = "AdminNo"
        Me.AdminNo.ReadOnly = True
        Me.AdminNo.Width = 90
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "Student Name"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 250
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "Email"
        Me.admin_no1.HeaderText = "Email"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 150
        '
        'EmailMessage
        '
        Me.EmailMessage.DataPropertyName = "Message"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EmailMessage.DefaultCellStyle = DataGridViewCellStyle2
        Me.EmailMessage.HeaderText = "Email Message"
        Me.EmailMessage.Name = "EmailMessage"
        Me.EmailMessage.ReadOnly = True
        Me.EmailMessage.Visible = False
        Me.EmailMessage.Width = 350
        '
        'Status
        '
        Me.Status.DataPropertyName = "status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'Preview
        '
        Me.Preview.DataPropertyName = "Preview"
        Me.Preview.HeaderText = "Preview"
        Me.Preview.Name = "Preview"
        Me.Preview.Text = "Preview"
        Me.Preview.UseColumnTextForButtonValue = True
        Me.Preview.Width = 70
        '
        'AbsentsBetweenEMailForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(777, 482)
        Me.Controls.Add(Me.FailedLabel)
        Me.Controls.Add(Me.SentMessagesLabel)
        Me.Controls.Add(Me.EmailComboBox)
        Me.Controls.Add(Me.MobileLabel)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.TotalNoofMessagesLabel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AbsentsBetweenEMailForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Absents Between Dates Email"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TotalNoofMessagesLabel As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents EmailComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents FailedLabel As System.Windows.Forms.Label
    Friend WithEvents SentMessagesLabel As System.Windows.Forms.Label
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkOption As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AdminNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailMessage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preview As System.Windows.Forms.DataGridViewButtonColumn
End Class
