<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeeMasterForm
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
        Me.label1 = New System.Windows.Forms.Label
        Me.FeeIdTextBox = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.FeeNameTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.PrintNameTextBox = New System.Windows.Forms.TextBox
        Me.label4 = New System.Windows.Forms.Label
        Me.FeeForComboBox = New System.Windows.Forms.ComboBox
        Me.label5 = New System.Windows.Forms.Label
        Me.OrderNoTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.SaveButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.fsButton1 = New System.Windows.Forms.Button
        Me.FeeHeadsDataGridView = New System.Windows.Forms.DataGridView
        Me.MessageLabel = New System.Windows.Forms.Label
        CType(Me.FeeHeadsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(13, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(52, 16)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Fee Id:"
        '
        'FeeIdTextBox
        '
        Me.FeeIdTextBox.Enabled = False
        Me.FeeIdTextBox.Location = New System.Drawing.Point(111, 16)
        Me.FeeIdTextBox.Name = "FeeIdTextBox"
        Me.FeeIdTextBox.Size = New System.Drawing.Size(73, 22)
        Me.FeeIdTextBox.TabIndex = 1
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(13, 51)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(78, 16)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Fee Name:"
        '
        'FeeNameTextBox
        '
        Me.FeeNameTextBox.Location = New System.Drawing.Point(111, 48)
        Me.FeeNameTextBox.Name = "FeeNameTextBox"
        Me.FeeNameTextBox.Size = New System.Drawing.Size(230, 22)
        Me.FeeNameTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(13, 83)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(83, 16)
        Me.label3.TabIndex = 4
        Me.label3.Text = "Print Name:"
        '
        'PrintNameTextBox
        '
        Me.PrintNameTextBox.Location = New System.Drawing.Point(111, 80)
        Me.PrintNameTextBox.Name = "PrintNameTextBox"
        Me.PrintNameTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrintNameTextBox.TabIndex = 5
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(13, 115)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(61, 16)
        Me.label4.TabIndex = 6
        Me.label4.Text = "Fee For:"
        '
        'FeeForComboBox
        '
        Me.FeeForComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FeeForComboBox.FormattingEnabled = True
        Me.FeeForComboBox.Items.AddRange(New Object() {"All", "New Admission", "Old Admission", "Hostel"})
        Me.FeeForComboBox.Location = New System.Drawing.Point(111, 112)
        Me.FeeForComboBox.Name = "FeeForComboBox"
        Me.FeeForComboBox.Size = New System.Drawing.Size(230, 24)
        Me.FeeForComboBox.TabIndex = 7
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(13, 148)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(67, 16)
        Me.label5.TabIndex = 8
        Me.label5.Text = "Order No:"
        '
        'OrderNoTextBox
        '
        Me.OrderNoTextBox.AllowDecimal = False
        Me.OrderNoTextBox.Location = New System.Drawing.Point(111, 145)
        Me.OrderNoTextBox.Name = "OrderNoTextBox"
        Me.OrderNoTextBox.Size = New System.Drawing.Size(73, 22)
        Me.OrderNoTextBox.TabIndex = 9
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(109, 180)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 10
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(190, 180)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 11
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(260, 180)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 12
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'FeeHeadsDataGridView
        '
        Me.FeeHeadsDataGridView.AllowUserToAddRows = False
        Me.FeeHeadsDataGridView.AllowUserToDeleteRows = False
        Me.FeeHeadsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.FeeHeadsDataGridView.Location = New System.Drawing.Point(16, 215)
        Me.FeeHeadsDataGridView.Name = "FeeHeadsDataGridView"
        Me.FeeHeadsDataGridView.ReadOnly = True
        Me.FeeHeadsDataGridView.RowHeadersVisible = False
        Me.FeeHeadsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FeeHeadsDataGridView.Size = New System.Drawing.Size(325, 150)
        Me.FeeHeadsDataGridView.TabIndex = 13
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(17, 375)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 14
        '
        'FeeMasterForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 400)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.FeeHeadsDataGridView)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.OrderNoTextBox)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.FeeForComboBox)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.PrintNameTextBox)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.FeeNameTextBox)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.FeeIdTextBox)
        Me.Controls.Add(Me.label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FeeMasterForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fee Heads"
        CType(Me.FeeHeadsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents FeeIdTextBox As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents FeeNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents PrintNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents FeeForComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents OrderNoTextBox As NumericControl.NumericTextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents FeeHeadsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
