<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClassFeeMaster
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
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupComboBox = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.FeeParticularsDataGridView = New System.Windows.Forms.DataGridView
        Me.FeeParticulars_FeeAnumDataGridView = New System.Windows.Forms.DataGridView
        Me.FeeParticulars_AccountsDataGridView = New System.Windows.Forms.DataGridView
        Me.FeeParticulars_DueDateDataGridView = New System.Windows.Forms.DataGridView
        Me.FeeParticulars_DetailsDataGridView = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.TotalFeesTextBox = New System.Windows.Forms.TextBox
        Me.ExitButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.FeeParticularsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FeeParticulars_FeeAnumDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FeeParticulars_AccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FeeParticulars_DueDateDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FeeParticulars_DetailsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassComboBox.Location = New System.Drawing.Point(60, 12)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(97, 23)
        Me.ClassComboBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(14, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Class"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifyToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 48)
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ModifyToolStripMenuItem.Text = "Modify"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'GroupComboBox
        '
        Me.GroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.GroupComboBox.Location = New System.Drawing.Point(455, 345)
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(97, 23)
        Me.GroupComboBox.TabIndex = 20
        Me.GroupComboBox.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(329, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Group"
        Me.Label5.Visible = False
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MediumComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumComboBox.Location = New System.Drawing.Point(384, 12)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(97, 23)
        Me.MediumComboBox.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(325, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Medium"
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 344)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(612, 16)
        Me.MessageLabel.TabIndex = 18
        '
        'FeeParticularsDataGridView
        '
        Me.FeeParticularsDataGridView.AllowUserToAddRows = False
        Me.FeeParticularsDataGridView.AllowUserToDeleteRows = False
        Me.FeeParticularsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeeParticularsDataGridView.Location = New System.Drawing.Point(14, 46)
        Me.FeeParticularsDataGridView.Name = "FeeParticularsDataGridView"
        Me.FeeParticularsDataGridView.RowHeadersVisible = False
        Me.FeeParticularsDataGridView.Size = New System.Drawing.Size(613, 48)
        Me.FeeParticularsDataGridView.TabIndex = 21
        '
        'FeeParticulars_FeeAnumDataGridView
        '
        Me.FeeParticulars_FeeAnumDataGridView.AllowUserToAddRows = False
        Me.FeeParticulars_FeeAnumDataGridView.AllowUserToDeleteRows = False
        Me.FeeParticulars_FeeAnumDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeeParticulars_FeeAnumDataGridView.ColumnHeadersVisible = False
        Me.FeeParticulars_FeeAnumDataGridView.Location = New System.Drawing.Point(14, 92)
        Me.FeeParticulars_FeeAnumDataGridView.Name = "FeeParticulars_FeeAnumDataGridView"
        Me.FeeParticulars_FeeAnumDataGridView.RowHeadersVisible = False
        Me.FeeParticulars_FeeAnumDataGridView.Size = New System.Drawing.Size(613, 25)
        Me.FeeParticulars_FeeAnumDataGridView.TabIndex = 22
        '
        'FeeParticulars_AccountsDataGridView
        '
        Me.FeeParticulars_AccountsDataGridView.AllowUserToAddRows = False
        Me.FeeParticulars_AccountsDataGridView.AllowUserToDeleteRows = False
        Me.FeeParticulars_AccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeeParticulars_AccountsDataGridView.ColumnHeadersVisible = False
        Me.FeeParticulars_AccountsDataGridView.Location = New System.Drawing.Point(14, 115)
        Me.FeeParticulars_AccountsDataGridView.Name = "FeeParticulars_AccountsDataGridView"
        Me.FeeParticulars_AccountsDataGridView.RowHeadersVisible = False
        Me.FeeParticulars_AccountsDataGridView.Size = New System.Drawing.Size(613, 25)
        Me.FeeParticulars_AccountsDataGridView.TabIndex = 23
        '
        'FeeParticulars_DueDateDataGridView
        '
        Me.FeeParticulars_DueDateDataGridView.AllowUserToAddRows = False
        Me.FeeParticulars_DueDateDataGridView.AllowUserToDeleteRows = False
        Me.FeeParticulars_DueDateDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeeParticulars_DueDateDataGridView.ColumnHeadersVisible = False
        Me.FeeParticulars_DueDateDataGridView.Location = New System.Drawing.Point(14, 138)
        Me.FeeParticulars_DueDateDataGridView.Name = "FeeParticulars_DueDateDataGridView"
        Me.FeeParticulars_DueDateDataGridView.RowHeadersVisible = False
        Me.FeeParticulars_DueDateDataGridView.Size = New System.Drawing.Size(613, 25)
        Me.FeeParticulars_DueDateDataGridView.TabIndex = 24
        '
        'FeeParticulars_DetailsDataGridView
        '
        Me.FeeParticulars_DetailsDataGridView.AllowUserToAddRows = False
        Me.FeeParticulars_DetailsDataGridView.AllowUserToDeleteRows = False
        Me.FeeParticulars_DetailsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeeParticulars_DetailsDataGridView.ColumnHeadersVisible = False
        Me.FeeParticulars_DetailsDataGridView.Location = New System.Drawing.Point(14, 161)
        Me.FeeParticulars_DetailsDataGridView.Name = "FeeParticulars_DetailsDataGridView"
        Me.FeeParticulars_DetailsDataGridView.RowHeadersVisible = False
        Me.FeeParticulars_DetailsDataGridView.Size = New System.Drawing.Size(613, 25)
        Me.FeeParticulars_DetailsDataGridView.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(273, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Total Fees:"
        '
        'TotalFeesTextBox
        '
        Me.TotalFeesTextBox.BackColor = System.Drawing.Color.White
        Me.TotalFeesTextBox.Enabled = False
        Me.TotalFeesTextBox.Location = New System.Drawing.Point(346, 197)
        Me.TotalFeesTextBox.Name = "TotalFeesTextBox"
        Me.TotalFeesTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TotalFeesTextBox.TabIndex = 29
        '
        'ExitButton
        '
        Me.ExitButton.FlatAppearance.BorderSize = 0
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Black
        Me.ExitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExitButton.ImageIndex = 4
        Me.ExitButton.Location = New System.Drawing.Point(166, 299)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(68, 22)
        Me.ExitButton.TabIndex = 16
        Me.ExitButton.Text = "&EXIT"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.ImageIndex = 0
        Me.SaveButton.Location = New System.Drawing.Point(14, 299)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(68, 22)
        Me.SaveButton.TabIndex = 14
        Me.SaveButton.Text = "SAVE"
        Me.SaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.ForeColor = System.Drawing.Color.Black
        Me.DeleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteButton.ImageIndex = 5
        Me.DeleteButton.Location = New System.Drawing.Point(88, 299)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(72, 22)
        Me.DeleteButton.TabIndex = 15
        Me.DeleteButton.Text = "&DELETE"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'frmClassFeeMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(648, 372)
        Me.Controls.Add(Me.TotalFeesTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FeeParticulars_DetailsDataGridView)
        Me.Controls.Add(Me.FeeParticulars_DueDateDataGridView)
        Me.Controls.Add(Me.FeeParticulars_AccountsDataGridView)
        Me.Controls.Add(Me.FeeParticulars_FeeAnumDataGridView)
        Me.Controls.Add(Me.FeeParticularsDataGridView)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.GroupComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ClassComboBox)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClassFeeMaster"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CLASS WISE FEE  STRUCTURE"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.FeeParticularsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FeeParticulars_FeeAnumDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FeeParticulars_AccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FeeParticulars_DueDateDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FeeParticulars_DetailsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents FeeParticularsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FeeParticulars_FeeAnumDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FeeParticulars_AccountsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FeeParticulars_DueDateDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FeeParticulars_DetailsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TotalFeesTextBox As System.Windows.Forms.TextBox
End Class
