<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailSettingsForm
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
        Me.EmailsDataGridView = New System.Windows.Forms.DataGridView()
        Me.SavePhoneButton = New System.Windows.Forms.Button()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmailId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Port = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Host = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.EmailsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EmailsDataGridView
        '
        Me.EmailsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EmailsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.EmailId, Me.colPassword, Me.Port, Me.Host})
        Me.EmailsDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.EmailsDataGridView.Name = "EmailsDataGridView"
        Me.EmailsDataGridView.Size = New System.Drawing.Size(600, 190)
        Me.EmailsDataGridView.TabIndex = 0
        '
        'SavePhoneButton
        '
        Me.SavePhoneButton.Location = New System.Drawing.Point(12, 208)
        Me.SavePhoneButton.Name = "SavePhoneButton"
        Me.SavePhoneButton.Size = New System.Drawing.Size(57, 23)
        Me.SavePhoneButton.TabIndex = 16
        Me.SavePhoneButton.Text = "Save"
        Me.SavePhoneButton.UseVisualStyleBackColor = True
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'EmailId
        '
        Me.EmailId.DataPropertyName = "EmailId"
        Me.EmailId.HeaderText = "Email"
        Me.EmailId.Name = "EmailId"
        Me.EmailId.Width = 250
        '
        'colPassword
        '
        Me.colPassword.DataPropertyName = "Pwd"
        Me.colPassword.HeaderText = "Password"
        Me.colPassword.Name = "colPassword"
        '
        'Port
        '
        Me.Port.DataPropertyName = "Port"
        Me.Port.HeaderText = "Port"
        Me.Port.Name = "Port"
        Me.Port.Width = 50
        '
        'Host
        '
        Me.Host.DataPropertyName = "Host"
        Me.Host.HeaderText = "Host"
        Me.Host.Name = "Host"
        Me.Host.Width = 130
        '
        'EmailSettingsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(624, 243)
        Me.Controls.Add(Me.SavePhoneButton)
        Me.Controls.Add(Me.EmailsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmailSettingsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Settings"
        CType(Me.EmailsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EmailsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SavePhoneButton As System.Windows.Forms.Button
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Port As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Host As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
