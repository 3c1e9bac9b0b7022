<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubHeadsForm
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
        Me.SubHeadNameTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.SHIdTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.HeadComboBox = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.OverHeadComboBox = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.fsButton1 = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.OPBalTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OPBalTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'SubHeadNameTextBox
        '
        Me.SubHeadNameTextBox.Location = New System.Drawing.Point(130, 51)
        Me.SubHeadNameTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SubHeadNameTextBox.Name = "SubHeadNameTextBox"
        Me.SubHeadNameTextBox.Size = New System.Drawing.Size(250, 22)
        Me.SubHeadNameTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 54)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(112, 16)
        Me.label3.TabIndex = 2
        Me.label3.Text = "Sub Head Name:"
        '
        'SHIdTextBox
        '
        Me.SHIdTextBox.Enabled = False
        Me.SHIdTextBox.Location = New System.Drawing.Point(130, 16)
        Me.SHIdTextBox.Name = "SHIdTextBox"
        Me.SHIdTextBox.Size = New System.Drawing.Size(73, 22)
        Me.SHIdTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.ForeColor = System.Drawing.Color.Black
        Me.label1.Location = New System.Drawing.Point(13, 19)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(86, 16)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Sub Head Id:"
        '
        'HeadComboBox
        '
        Me.HeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HeadComboBox.FormattingEnabled = True
        Me.HeadComboBox.Location = New System.Drawing.Point(130, 132)
        Me.HeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.HeadComboBox.Name = "HeadComboBox"
        Me.HeadComboBox.Size = New System.Drawing.Size(250, 24)
        Me.HeadComboBox.TabIndex = 11
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(13, 135)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(45, 16)
        Me.label4.TabIndex = 10
        Me.label4.Text = "Head:"
        '
        'OverHeadComboBox
        '
        Me.OverHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OverHeadComboBox.FormattingEnabled = True
        Me.OverHeadComboBox.Location = New System.Drawing.Point(130, 233)
        Me.OverHeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.OverHeadComboBox.Name = "OverHeadComboBox"
        Me.OverHeadComboBox.Size = New System.Drawing.Size(250, 24)
        Me.OverHeadComboBox.TabIndex = 9
        Me.OverHeadComboBox.Visible = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(13, 236)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(77, 16)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Over Head:"
        Me.label2.Visible = False
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(281, 183)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 14
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(211, 183)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 13
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(130, 183)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 12
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(13, 236)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 15
        '
        'OPBalTextBox
        '
        Me.OPBalTextBox.AllowDecimal = False
        Me.OPBalTextBox.Location = New System.Drawing.Point(130, 92)
        Me.OPBalTextBox.Name = "OPBalTextBox"
        Me.OPBalTextBox.Size = New System.Drawing.Size(169, 22)
        Me.OPBalTextBox.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 95)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Opening Balance:"
        '
        'OPBalTypeComboBox
        '
        Me.OPBalTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OPBalTypeComboBox.FormattingEnabled = True
        Me.OPBalTypeComboBox.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.OPBalTypeComboBox.Location = New System.Drawing.Point(305, 92)
        Me.OPBalTypeComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.OPBalTypeComboBox.Name = "OPBalTypeComboBox"
        Me.OPBalTypeComboBox.Size = New System.Drawing.Size(75, 24)
        Me.OPBalTypeComboBox.TabIndex = 7
        '
        'SubHeadsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(398, 269)
        Me.Controls.Add(Me.OPBalTypeComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.OPBalTextBox)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.SubHeadNameTextBox)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.SHIdTextBox)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.HeadComboBox)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.OverHeadComboBox)
        Me.Controls.Add(Me.label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubHeadsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sub Heads"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents SubHeadNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents SHIdTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents HeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents OverHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents OPBalTextBox As NumericControl.NumericTextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents OPBalTypeComboBox As System.Windows.Forms.ComboBox
End Class
