<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeadsForm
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
        Me.HeadNameTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.HIdTextBox = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.OverHeadComboBox = New System.Windows.Forms.ComboBox
        Me.label2 = New System.Windows.Forms.Label
        Me.fsButton1 = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'HeadNameTextBox
        '
        Me.HeadNameTextBox.Location = New System.Drawing.Point(111, 51)
        Me.HeadNameTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HeadNameTextBox.Name = "HeadNameTextBox"
        Me.HeadNameTextBox.Size = New System.Drawing.Size(230, 22)
        Me.HeadNameTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 54)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(85, 16)
        Me.label3.TabIndex = 2
        Me.label3.Text = "Head Name:"
        '
        'HIdTextBox
        '
        Me.HIdTextBox.Enabled = False
        Me.HIdTextBox.Location = New System.Drawing.Point(111, 16)
        Me.HIdTextBox.Name = "HIdTextBox"
        Me.HIdTextBox.Size = New System.Drawing.Size(73, 22)
        Me.HIdTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.ForeColor = System.Drawing.Color.Black
        Me.label1.Location = New System.Drawing.Point(13, 19)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(59, 16)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Head Id:"
        '
        'OverHeadComboBox
        '
        Me.OverHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OverHeadComboBox.FormattingEnabled = True
        Me.OverHeadComboBox.Items.AddRange(New Object() {"", "Income", "Expense", "Asset", "Liability"})
        Me.OverHeadComboBox.Location = New System.Drawing.Point(111, 83)
        Me.OverHeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.OverHeadComboBox.Name = "OverHeadComboBox"
        Me.OverHeadComboBox.Size = New System.Drawing.Size(230, 24)
        Me.OverHeadComboBox.TabIndex = 5
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(13, 86)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(43, 16)
        Me.label2.TabIndex = 4
        Me.label2.Text = "Type:"
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(260, 127)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 8
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(190, 127)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 7
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(109, 127)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 6
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(17, 178)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 9
        '
        'HeadsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(366, 207)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.HeadNameTextBox)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.HIdTextBox)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.OverHeadComboBox)
        Me.Controls.Add(Me.label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HeadsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Heads"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents HeadNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents HIdTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents OverHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
