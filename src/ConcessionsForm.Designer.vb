<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConcessionsForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox
        Me.PickStudentsButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.StudentNameTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.ConcessionAmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.RemarksTextBox = New System.Windows.Forms.TextBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.fsButton1 = New System.Windows.Forms.Button
        Me.ConcessionsDataGridView = New System.Windows.Forms.DataGridView
        Me.MessageLabel = New System.Windows.Forms.Label
        CType(Me.ConcessionsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Text = "Adm No:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(111, 16)
        Me.AdminNoTextBox.Size = New System.Drawing.Size(90, 22)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.TabIndex = 1
        '
        'PickStudentsButton
        '
        Me.PickStudentsButton.Location = New System.Drawing.Point(207, 15)
        Me.PickStudentsButton.Size = New System.Drawing.Size(34, 23)
        Me.PickStudentsButton.Text = "..."
        Me.PickStudentsButton.UseVisualStyleBackColor = True
        Me.PickStudentsButton.Name = "PickStudentsButton"
        Me.PickStudentsButton.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 51)
        Me.Label2.Text = "Name:"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        '
        'StudentNameTextBox
        '
        Me.StudentNameTextBox.Location = New System.Drawing.Point(111, 48)
        Me.StudentNameTextBox.Size = New System.Drawing.Size(230, 22)
        Me.StudentNameTextBox.Enabled = False
        Me.StudentNameTextBox.Name = "StudentNameTextBox"
        Me.StudentNameTextBox.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 83)
        Me.Label3.Text = "Date:"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tDateTimePicker.Location = New System.Drawing.Point(111, 80)
        Me.tDateTimePicker.Size = New System.Drawing.Size(120, 22)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 115)
        Me.Label4.Text = "Amount:"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        '
        'ConcessionAmountTextBox
        '
        Me.ConcessionAmountTextBox.AllowDecimal = True
        Me.ConcessionAmountTextBox.Location = New System.Drawing.Point(111, 112)
        Me.ConcessionAmountTextBox.Size = New System.Drawing.Size(120, 22)
        Me.ConcessionAmountTextBox.Name = "ConcessionAmountTextBox"
        Me.ConcessionAmountTextBox.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 147)
        Me.Label5.Text = "Remarks:"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Location = New System.Drawing.Point(111, 144)
        Me.RemarksTextBox.Size = New System.Drawing.Size(300, 22)
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.TabIndex = 10
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(109, 180)
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.TabIndex = 11
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(190, 180)
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.TabIndex = 12
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(260, 180)
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.TabIndex = 13
        '
        'ConcessionsDataGridView
        '
        Me.ConcessionsDataGridView.AllowUserToAddRows = False
        Me.ConcessionsDataGridView.AllowUserToDeleteRows = False
        Me.ConcessionsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ConcessionsDataGridView.Location = New System.Drawing.Point(16, 215)
        Me.ConcessionsDataGridView.ReadOnly = True
        Me.ConcessionsDataGridView.RowHeadersVisible = False
        Me.ConcessionsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ConcessionsDataGridView.Size = New System.Drawing.Size(395, 150)
        Me.ConcessionsDataGridView.Name = "ConcessionsDataGridView"
        Me.ConcessionsDataGridView.TabIndex = 14
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(17, 375)
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.TabIndex = 15
        '
        'ConcessionsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(430, 400)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ConcessionsDataGridView)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.RemarksTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ConcessionAmountTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StudentNameTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PickStudentsButton)
        Me.Controls.Add(Me.AdminNoTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConcessionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Concessions"
        CType(Me.ConcessionsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PickStudentsButton As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StudentNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ConcessionAmountTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ConcessionsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
