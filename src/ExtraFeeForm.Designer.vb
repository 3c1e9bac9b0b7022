<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtraFeeForm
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
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.ShowButton = New System.Windows.Forms.Button
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.ParticularsTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.AmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.DueDatePicker = New System.Windows.Forms.DateTimePicker
        Me.SaveButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker
        Me.ViewButton = New System.Windows.Forms.Button
        Me.ExtraFeesDataGridView = New System.Windows.Forms.DataGridView
        Me.ModifyButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtraFeesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Text = "Class:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(70, 12)
        Me.ClassComboBox.Size = New System.Drawing.Size(90, 24)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(175, 16)
        Me.Label2.Text = "Section:"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(240, 12)
        Me.SectionComboBox.Size = New System.Drawing.Size(70, 24)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.TabIndex = 3
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(325, 12)
        Me.ShowButton.Size = New System.Drawing.Size(75, 23)
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.TabIndex = 4
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.StudentsDataGridView.Location = New System.Drawing.Point(16, 45)
        Me.StudentsDataGridView.ReadOnly = True
        Me.StudentsDataGridView.RowHeadersVisible = False
        Me.StudentsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StudentsDataGridView.Size = New System.Drawing.Size(300, 220)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(330, 50)
        Me.Label3.Text = "Particulars:"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        '
        'ParticularsTextBox
        '
        Me.ParticularsTextBox.Location = New System.Drawing.Point(420, 47)
        Me.ParticularsTextBox.Size = New System.Drawing.Size(200, 22)
        Me.ParticularsTextBox.Name = "ParticularsTextBox"
        Me.ParticularsTextBox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(330, 82)
        Me.Label4.Text = "Amount:"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        '
        'AmountTextBox
        '
        Me.AmountTextBox.AllowDecimal = True
        Me.AmountTextBox.Location = New System.Drawing.Point(420, 79)
        Me.AmountTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 114)
        Me.Label5.Text = "Due Date:"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        '
        'DueDatePicker
        '
        Me.DueDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.DueDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DueDatePicker.Location = New System.Drawing.Point(420, 111)
        Me.DueDatePicker.Size = New System.Drawing.Size(120, 22)
        Me.DueDatePicker.Name = "DueDatePicker"
        Me.DueDatePicker.TabIndex = 11
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(420, 145)
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.TabIndex = 12
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(500, 145)
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 280)
        Me.Label6.Text = "From:"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 14
        '
        'FromDatePicker
        '
        Me.FromDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(70, 277)
        Me.FromDatePicker.Size = New System.Drawing.Size(110, 22)
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(190, 280)
        Me.Label7.Text = "To:"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 16
        '
        'ToDatePicker
        '
        Me.ToDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(225, 277)
        Me.ToDatePicker.Size = New System.Drawing.Size(110, 22)
        Me.ToDatePicker.Name = "ToDatePicker"
        Me.ToDatePicker.TabIndex = 17
        '
        'ViewButton
        '
        Me.ViewButton.Location = New System.Drawing.Point(345, 276)
        Me.ViewButton.Size = New System.Drawing.Size(75, 23)
        Me.ViewButton.Text = "View"
        Me.ViewButton.UseVisualStyleBackColor = True
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.TabIndex = 18
        '
        'ExtraFeesDataGridView
        '
        Me.ExtraFeesDataGridView.AllowUserToAddRows = False
        Me.ExtraFeesDataGridView.AllowUserToDeleteRows = False
        Me.ExtraFeesDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ExtraFeesDataGridView.Location = New System.Drawing.Point(16, 310)
        Me.ExtraFeesDataGridView.ReadOnly = True
        Me.ExtraFeesDataGridView.RowHeadersVisible = False
        Me.ExtraFeesDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ExtraFeesDataGridView.Size = New System.Drawing.Size(604, 110)
        Me.ExtraFeesDataGridView.Name = "ExtraFeesDataGridView"
        Me.ExtraFeesDataGridView.TabIndex = 19
        '
        'ModifyButton
        '
        Me.ModifyButton.Location = New System.Drawing.Point(16, 428)
        Me.ModifyButton.Size = New System.Drawing.Size(75, 23)
        Me.ModifyButton.Text = "Modify"
        Me.ModifyButton.UseVisualStyleBackColor = True
        Me.ModifyButton.Name = "ModifyButton"
        Me.ModifyButton.TabIndex = 20
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(110, 432)
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.TabIndex = 21
        '
        'ExtraFeeForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(640, 470)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ModifyButton)
        Me.Controls.Add(Me.ExtraFeesDataGridView)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.DueDatePicker)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AmountTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ParticularsTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExtraFeeForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extra Fees"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtraFeesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ParticularsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DueDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents ExtraFeesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ModifyButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
