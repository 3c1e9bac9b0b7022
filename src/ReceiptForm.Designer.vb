<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReceiptForm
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
        Me.TransDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label4 = New System.Windows.Forms.Label
        Me.ReceiptNoTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.ReceiptAccComboBox = New System.Windows.Forms.ComboBox
        Me.ChqDDDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label15 = New System.Windows.Forms.Label
        Me.RecAmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.ReceiptAccLabel = New System.Windows.Forms.Label
        Me.label13 = New System.Windows.Forms.Label
        Me.NarrationTextBox = New System.Windows.Forms.TextBox
        Me.label12 = New System.Windows.Forms.Label
        Me.DrawBankTextBox = New System.Windows.Forms.TextBox
        Me.label11 = New System.Windows.Forms.Label
        Me.ChqDDNoTextBox = New System.Windows.Forms.TextBox
        Me.label10 = New System.Windows.Forms.Label
        Me.ModeofReceiptComboBox = New System.Windows.Forms.ComboBox
        Me.label8 = New System.Windows.Forms.Label
        Me.SubHeadComboBox = New System.Windows.Forms.ComboBox
        Me.label7 = New System.Windows.Forms.Label
        Me.HeadComboBox = New System.Windows.Forms.ComboBox
        Me.label6 = New System.Windows.Forms.Label
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TransDateTimePicker
        '
        Me.TransDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDateTimePicker.Location = New System.Drawing.Point(157, 47)
        Me.TransDateTimePicker.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.TransDateTimePicker.Name = "TransDateTimePicker"
        Me.TransDateTimePicker.Size = New System.Drawing.Size(126, 22)
        Me.TransDateTimePicker.TabIndex = 3
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(13, 50)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(78, 16)
        Me.label4.TabIndex = 2
        Me.label4.Text = "Trans Date:"
        '
        'ReceiptNoTextBox
        '
        Me.ReceiptNoTextBox.Enabled = False
        Me.ReceiptNoTextBox.Location = New System.Drawing.Point(157, 13)
        Me.ReceiptNoTextBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ReceiptNoTextBox.Name = "ReceiptNoTextBox"
        Me.ReceiptNoTextBox.Size = New System.Drawing.Size(126, 22)
        Me.ReceiptNoTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 16)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(79, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Receipt No:"
        '
        'ReceiptAccComboBox
        '
        Me.ReceiptAccComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReceiptAccComboBox.FormattingEnabled = True
        Me.ReceiptAccComboBox.Location = New System.Drawing.Point(157, 362)
        Me.ReceiptAccComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ReceiptAccComboBox.Name = "ReceiptAccComboBox"
        Me.ReceiptAccComboBox.Size = New System.Drawing.Size(209, 24)
        Me.ReceiptAccComboBox.TabIndex = 21
        '
        'ChqDDDateTimePicker
        '
        Me.ChqDDDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ChqDDDateTimePicker.Location = New System.Drawing.Point(157, 226)
        Me.ChqDDDateTimePicker.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ChqDDDateTimePicker.Name = "ChqDDDateTimePicker"
        Me.ChqDDDateTimePicker.Size = New System.Drawing.Size(126, 22)
        Me.ChqDDDateTimePicker.TabIndex = 13
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.BackColor = System.Drawing.Color.Transparent
        Me.label15.ForeColor = System.Drawing.Color.Black
        Me.label15.Location = New System.Drawing.Point(13, 229)
        Me.label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(120, 16)
        Me.label15.TabIndex = 12
        Me.label15.Text = "Cheque / DD Date:"
        '
        'RecAmountTextBox
        '
        Me.RecAmountTextBox.AllowDecimal = True
        Me.RecAmountTextBox.Location = New System.Drawing.Point(157, 328)
        Me.RecAmountTextBox.Name = "RecAmountTextBox"
        Me.RecAmountTextBox.Size = New System.Drawing.Size(209, 22)
        Me.RecAmountTextBox.TabIndex = 19
        '
        'ReceiptAccLabel
        '
        Me.ReceiptAccLabel.AutoSize = True
        Me.ReceiptAccLabel.BackColor = System.Drawing.Color.Transparent
        Me.ReceiptAccLabel.ForeColor = System.Drawing.Color.Black
        Me.ReceiptAccLabel.Location = New System.Drawing.Point(13, 365)
        Me.ReceiptAccLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ReceiptAccLabel.Name = "ReceiptAccLabel"
        Me.ReceiptAccLabel.Size = New System.Drawing.Size(42, 16)
        Me.ReceiptAccLabel.TabIndex = 20
        Me.ReceiptAccLabel.Text = "Cash:"
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.BackColor = System.Drawing.Color.Transparent
        Me.label13.ForeColor = System.Drawing.Color.Black
        Me.label13.Location = New System.Drawing.Point(13, 331)
        Me.label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(118, 16)
        Me.label13.TabIndex = 18
        Me.label13.Text = "Received Amount:"
        '
        'NarrationTextBox
        '
        Me.NarrationTextBox.Location = New System.Drawing.Point(157, 294)
        Me.NarrationTextBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.NarrationTextBox.Name = "NarrationTextBox"
        Me.NarrationTextBox.Size = New System.Drawing.Size(209, 22)
        Me.NarrationTextBox.TabIndex = 17
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.BackColor = System.Drawing.Color.Transparent
        Me.label12.ForeColor = System.Drawing.Color.Black
        Me.label12.Location = New System.Drawing.Point(13, 297)
        Me.label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(66, 16)
        Me.label12.TabIndex = 16
        Me.label12.Text = "Narration:"
        '
        'DrawBankTextBox
        '
        Me.DrawBankTextBox.Enabled = False
        Me.DrawBankTextBox.Location = New System.Drawing.Point(157, 260)
        Me.DrawBankTextBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.DrawBankTextBox.Name = "DrawBankTextBox"
        Me.DrawBankTextBox.Size = New System.Drawing.Size(209, 22)
        Me.DrawBankTextBox.TabIndex = 15
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.BackColor = System.Drawing.Color.Transparent
        Me.label11.ForeColor = System.Drawing.Color.Black
        Me.label11.Location = New System.Drawing.Point(13, 263)
        Me.label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(92, 16)
        Me.label11.TabIndex = 14
        Me.label11.Text = "Drawee Bank:"
        '
        'ChqDDNoTextBox
        '
        Me.ChqDDNoTextBox.Enabled = False
        Me.ChqDDNoTextBox.Location = New System.Drawing.Point(157, 192)
        Me.ChqDDNoTextBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ChqDDNoTextBox.Name = "ChqDDNoTextBox"
        Me.ChqDDNoTextBox.Size = New System.Drawing.Size(209, 22)
        Me.ChqDDNoTextBox.TabIndex = 11
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.BackColor = System.Drawing.Color.Transparent
        Me.label10.ForeColor = System.Drawing.Color.Black
        Me.label10.Location = New System.Drawing.Point(13, 195)
        Me.label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(109, 16)
        Me.label10.TabIndex = 10
        Me.label10.Text = "Cheque / DD No:"
        '
        'ModeofReceiptComboBox
        '
        Me.ModeofReceiptComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModeofReceiptComboBox.FormattingEnabled = True
        Me.ModeofReceiptComboBox.Items.AddRange(New Object() {"Cash", "Cheque", "DD"})
        Me.ModeofReceiptComboBox.Location = New System.Drawing.Point(157, 156)
        Me.ModeofReceiptComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ModeofReceiptComboBox.Name = "ModeofReceiptComboBox"
        Me.ModeofReceiptComboBox.Size = New System.Drawing.Size(126, 24)
        Me.ModeofReceiptComboBox.TabIndex = 9
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.ForeColor = System.Drawing.Color.Black
        Me.label8.Location = New System.Drawing.Point(13, 159)
        Me.label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(110, 16)
        Me.label8.TabIndex = 8
        Me.label8.Text = "Mode of Receipt:"
        '
        'SubHeadComboBox
        '
        Me.SubHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubHeadComboBox.FormattingEnabled = True
        Me.SubHeadComboBox.Location = New System.Drawing.Point(157, 120)
        Me.SubHeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.SubHeadComboBox.Name = "SubHeadComboBox"
        Me.SubHeadComboBox.Size = New System.Drawing.Size(209, 24)
        Me.SubHeadComboBox.TabIndex = 7
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.BackColor = System.Drawing.Color.Transparent
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Location = New System.Drawing.Point(13, 123)
        Me.label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(137, 16)
        Me.label7.TabIndex = 6
        Me.label7.Text = "Sub Head of Account:"
        '
        'HeadComboBox
        '
        Me.HeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HeadComboBox.FormattingEnabled = True
        Me.HeadComboBox.Location = New System.Drawing.Point(157, 84)
        Me.HeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.HeadComboBox.Name = "HeadComboBox"
        Me.HeadComboBox.Size = New System.Drawing.Size(209, 24)
        Me.HeadComboBox.TabIndex = 5
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Location = New System.Drawing.Point(13, 87)
        Me.label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(110, 16)
        Me.label6.TabIndex = 4
        Me.label6.Text = "Head of Account:"
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(295, 399)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(73, 23)
        Me.SearchButton.TabIndex = 24
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(225, 399)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 23
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(157, 399)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(62, 23)
        Me.SaveButton.TabIndex = 22
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(13, 436)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 25
        '
        'ReceiptForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 461)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ReceiptAccComboBox)
        Me.Controls.Add(Me.ChqDDDateTimePicker)
        Me.Controls.Add(Me.label15)
        Me.Controls.Add(Me.RecAmountTextBox)
        Me.Controls.Add(Me.ReceiptAccLabel)
        Me.Controls.Add(Me.label13)
        Me.Controls.Add(Me.NarrationTextBox)
        Me.Controls.Add(Me.label12)
        Me.Controls.Add(Me.DrawBankTextBox)
        Me.Controls.Add(Me.label11)
        Me.Controls.Add(Me.ChqDDNoTextBox)
        Me.Controls.Add(Me.label10)
        Me.Controls.Add(Me.ModeofReceiptComboBox)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.SubHeadComboBox)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.HeadComboBox)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.TransDateTimePicker)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.ReceiptNoTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReceiptForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TransDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents ReceiptNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents ReceiptAccComboBox As System.Windows.Forms.ComboBox
    Private WithEvents ChqDDDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label15 As System.Windows.Forms.Label
    Private WithEvents RecAmountTextBox As NumericControl.NumericTextBox
    Private WithEvents ReceiptAccLabel As System.Windows.Forms.Label
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents NarrationTextBox As System.Windows.Forms.TextBox
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents DrawBankTextBox As System.Windows.Forms.TextBox
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents ChqDDNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents ModeofReceiptComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents SubHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents HeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
