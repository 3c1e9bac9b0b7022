<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentForm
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
        Me.PaymentAccLabel = New System.Windows.Forms.Label
        Me.PaymentAccComboBox = New System.Windows.Forms.ComboBox
        Me.ChqDDDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label16 = New System.Windows.Forms.Label
        Me.PaidAmountTextBox = New System.Windows.Forms.TextBox
        Me.label13 = New System.Windows.Forms.Label
        Me.NarrationTextBox = New System.Windows.Forms.TextBox
        Me.label12 = New System.Windows.Forms.Label
        Me.ChqDDNoTextBox = New System.Windows.Forms.TextBox
        Me.label10 = New System.Windows.Forms.Label
        Me.ModeofPaymentComboBox = New System.Windows.Forms.ComboBox
        Me.label8 = New System.Windows.Forms.Label
        Me.SubHeadComboBox = New System.Windows.Forms.ComboBox
        Me.label7 = New System.Windows.Forms.Label
        Me.HeadComboBox = New System.Windows.Forms.ComboBox
        Me.label6 = New System.Windows.Forms.Label
        Me.TransDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label4 = New System.Windows.Forms.Label
        Me.VoucherNoTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.DrawBankTextBox = New System.Windows.Forms.TextBox
        Me.label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PaymentAccLabel
        '
        Me.PaymentAccLabel.AutoSize = True
        Me.PaymentAccLabel.BackColor = System.Drawing.Color.Transparent
        Me.PaymentAccLabel.ForeColor = System.Drawing.Color.Black
        Me.PaymentAccLabel.Location = New System.Drawing.Point(13, 325)
        Me.PaymentAccLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.PaymentAccLabel.Name = "PaymentAccLabel"
        Me.PaymentAccLabel.Size = New System.Drawing.Size(42, 16)
        Me.PaymentAccLabel.TabIndex = 20
        Me.PaymentAccLabel.Text = "Cash:"
        '
        'PaymentAccComboBox
        '
        Me.PaymentAccComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaymentAccComboBox.FormattingEnabled = True
        Me.PaymentAccComboBox.Location = New System.Drawing.Point(184, 322)
        Me.PaymentAccComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.PaymentAccComboBox.Name = "PaymentAccComboBox"
        Me.PaymentAccComboBox.Size = New System.Drawing.Size(209, 24)
        Me.PaymentAccComboBox.TabIndex = 21
        '
        'ChqDDDateTimePicker
        '
        Me.ChqDDDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ChqDDDateTimePicker.Location = New System.Drawing.Point(184, 197)
        Me.ChqDDDateTimePicker.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ChqDDDateTimePicker.Name = "ChqDDDateTimePicker"
        Me.ChqDDDateTimePicker.Size = New System.Drawing.Size(126, 22)
        Me.ChqDDDateTimePicker.TabIndex = 13
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.BackColor = System.Drawing.Color.Transparent
        Me.label16.ForeColor = System.Drawing.Color.Black
        Me.label16.Location = New System.Drawing.Point(12, 200)
        Me.label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(120, 16)
        Me.label16.TabIndex = 12
        Me.label16.Text = "Cheque / DD Date:"
        '
        'PaidAmountTextBox
        '
        Me.PaidAmountTextBox.Location = New System.Drawing.Point(184, 292)
        Me.PaidAmountTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PaidAmountTextBox.Name = "PaidAmountTextBox"
        Me.PaidAmountTextBox.Size = New System.Drawing.Size(209, 22)
        Me.PaidAmountTextBox.TabIndex = 19
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.BackColor = System.Drawing.Color.Transparent
        Me.label13.ForeColor = System.Drawing.Color.Black
        Me.label13.Location = New System.Drawing.Point(12, 295)
        Me.label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(87, 16)
        Me.label13.TabIndex = 18
        Me.label13.Text = "Paid Amount:"
        '
        'NarrationTextBox
        '
        Me.NarrationTextBox.Location = New System.Drawing.Point(184, 262)
        Me.NarrationTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NarrationTextBox.Name = "NarrationTextBox"
        Me.NarrationTextBox.Size = New System.Drawing.Size(209, 22)
        Me.NarrationTextBox.TabIndex = 17
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.BackColor = System.Drawing.Color.Transparent
        Me.label12.ForeColor = System.Drawing.Color.Black
        Me.label12.Location = New System.Drawing.Point(12, 265)
        Me.label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(66, 16)
        Me.label12.TabIndex = 16
        Me.label12.Text = "Narration:"
        '
        'ChqDDNoTextBox
        '
        Me.ChqDDNoTextBox.Location = New System.Drawing.Point(184, 167)
        Me.ChqDDNoTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ChqDDNoTextBox.Name = "ChqDDNoTextBox"
        Me.ChqDDNoTextBox.Size = New System.Drawing.Size(209, 22)
        Me.ChqDDNoTextBox.TabIndex = 11
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.BackColor = System.Drawing.Color.Transparent
        Me.label10.ForeColor = System.Drawing.Color.Black
        Me.label10.Location = New System.Drawing.Point(12, 170)
        Me.label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(109, 16)
        Me.label10.TabIndex = 10
        Me.label10.Text = "Cheque / DD No:"
        '
        'ModeofPaymentComboBox
        '
        Me.ModeofPaymentComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModeofPaymentComboBox.FormattingEnabled = True
        Me.ModeofPaymentComboBox.Items.AddRange(New Object() {"Cash", "Cheque", "DD"})
        Me.ModeofPaymentComboBox.Location = New System.Drawing.Point(184, 135)
        Me.ModeofPaymentComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ModeofPaymentComboBox.Name = "ModeofPaymentComboBox"
        Me.ModeofPaymentComboBox.Size = New System.Drawing.Size(126, 24)
        Me.ModeofPaymentComboBox.TabIndex = 9
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.ForeColor = System.Drawing.Color.Black
        Me.label8.Location = New System.Drawing.Point(12, 138)
        Me.label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(116, 16)
        Me.label8.TabIndex = 8
        Me.label8.Text = "Mode of Payment:"
        '
        'SubHeadComboBox
        '
        Me.SubHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubHeadComboBox.FormattingEnabled = True
        Me.SubHeadComboBox.Location = New System.Drawing.Point(184, 103)
        Me.SubHeadComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SubHeadComboBox.Name = "SubHeadComboBox"
        Me.SubHeadComboBox.Size = New System.Drawing.Size(209, 24)
        Me.SubHeadComboBox.TabIndex = 7
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.BackColor = System.Drawing.Color.Transparent
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Location = New System.Drawing.Point(13, 106)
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
        Me.HeadComboBox.Location = New System.Drawing.Point(184, 71)
        Me.HeadComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HeadComboBox.Name = "HeadComboBox"
        Me.HeadComboBox.Size = New System.Drawing.Size(209, 24)
        Me.HeadComboBox.TabIndex = 5
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Location = New System.Drawing.Point(13, 74)
        Me.label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(110, 16)
        Me.label6.TabIndex = 4
        Me.label6.Text = "Head of Account:"
        '
        'TransDateTimePicker
        '
        Me.TransDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDateTimePicker.Location = New System.Drawing.Point(184, 41)
        Me.TransDateTimePicker.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TransDateTimePicker.Name = "TransDateTimePicker"
        Me.TransDateTimePicker.Size = New System.Drawing.Size(126, 22)
        Me.TransDateTimePicker.TabIndex = 3
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(13, 44)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(78, 16)
        Me.label4.TabIndex = 2
        Me.label4.Text = "Trans Date:"
        '
        'VoucherNoTextBox
        '
        Me.VoucherNoTextBox.Enabled = False
        Me.VoucherNoTextBox.Location = New System.Drawing.Point(184, 11)
        Me.VoucherNoTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.VoucherNoTextBox.Name = "VoucherNoTextBox"
        Me.VoucherNoTextBox.Size = New System.Drawing.Size(126, 22)
        Me.VoucherNoTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 14)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(82, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Voucher No:"
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(323, 358)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(70, 23)
        Me.SearchButton.TabIndex = 24
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(253, 358)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 23
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(184, 358)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(63, 23)
        Me.SaveButton.TabIndex = 22
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(13, 398)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 25
        '
        'DrawBankTextBox
        '
        Me.DrawBankTextBox.Enabled = False
        Me.DrawBankTextBox.Location = New System.Drawing.Point(184, 229)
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
        Me.label11.Location = New System.Drawing.Point(13, 232)
        Me.label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(92, 16)
        Me.label11.TabIndex = 14
        Me.label11.Text = "Drawee Bank:"
        '
        'PaymentForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(417, 427)
        Me.Controls.Add(Me.DrawBankTextBox)
        Me.Controls.Add(Me.label11)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.PaymentAccLabel)
        Me.Controls.Add(Me.PaymentAccComboBox)
        Me.Controls.Add(Me.ChqDDDateTimePicker)
        Me.Controls.Add(Me.label16)
        Me.Controls.Add(Me.PaidAmountTextBox)
        Me.Controls.Add(Me.label13)
        Me.Controls.Add(Me.NarrationTextBox)
        Me.Controls.Add(Me.label12)
        Me.Controls.Add(Me.ChqDDNoTextBox)
        Me.Controls.Add(Me.label10)
        Me.Controls.Add(Me.ModeofPaymentComboBox)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.SubHeadComboBox)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.HeadComboBox)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.TransDateTimePicker)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.VoucherNoTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaymentForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PAYMENT"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents PaymentAccLabel As System.Windows.Forms.Label
    Private WithEvents PaymentAccComboBox As System.Windows.Forms.ComboBox
    Private WithEvents ChqDDDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label16 As System.Windows.Forms.Label
    Private WithEvents PaidAmountTextBox As System.Windows.Forms.TextBox
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents NarrationTextBox As System.Windows.Forms.TextBox
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents ChqDDNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents ModeofPaymentComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents SubHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents HeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents TransDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents VoucherNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Private WithEvents DrawBankTextBox As System.Windows.Forms.TextBox
    Private WithEvents label11 As System.Windows.Forms.Label
End Class
