<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmployeeSalaryForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.PaymentDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.PaymentMonthComboBox = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.EmpTypeComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.PaymentYearDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.ViewButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Payment Date:"
        '
        'PaymentDateTimePicker
        '
        Me.PaymentDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.PaymentDateTimePicker.Location = New System.Drawing.Point(132, 12)
        Me.PaymentDateTimePicker.Name = "PaymentDateTimePicker"
        Me.PaymentDateTimePicker.Size = New System.Drawing.Size(109, 22)
        Me.PaymentDateTimePicker.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Payment Month:"
        '
        'PaymentMonthComboBox
        '
        Me.PaymentMonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaymentMonthComboBox.FormattingEnabled = True
        Me.PaymentMonthComboBox.Location = New System.Drawing.Point(132, 48)
        Me.PaymentMonthComboBox.Name = "PaymentMonthComboBox"
        Me.PaymentMonthComboBox.Size = New System.Drawing.Size(165, 24)
        Me.PaymentMonthComboBox.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Payment Year:"
        '
        'EmpTypeComboBox
        '
        Me.EmpTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmpTypeComboBox.FormattingEnabled = True
        Me.EmpTypeComboBox.Items.AddRange(New Object() {"High School", "Primary School", "Kinder Garden"})
        Me.EmpTypeComboBox.Location = New System.Drawing.Point(132, 125)
        Me.EmpTypeComboBox.Name = "EmpTypeComboBox"
        Me.EmpTypeComboBox.Size = New System.Drawing.Size(165, 24)
        Me.EmpTypeComboBox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Employee Type:"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(21, 167)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(60, 23)
        Me.SaveButton.TabIndex = 8
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'PaymentYearDateTimePicker
        '
        Me.PaymentYearDateTimePicker.CustomFormat = "yyyy"
        Me.PaymentYearDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PaymentYearDateTimePicker.Location = New System.Drawing.Point(132, 86)
        Me.PaymentYearDateTimePicker.Name = "PaymentYearDateTimePicker"
        Me.PaymentYearDateTimePicker.Size = New System.Drawing.Size(109, 22)
        Me.PaymentYearDateTimePicker.TabIndex = 9
        '
        'ViewButton
        '
        Me.ViewButton.Location = New System.Drawing.Point(87, 167)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(60, 23)
        Me.ViewButton.TabIndex = 10
        Me.ViewButton.Text = "&View"
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'EmployeeSalaryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(318, 225)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.PaymentYearDateTimePicker)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EmpTypeComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PaymentMonthComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PaymentDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmployeeSalaryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Salary"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PaymentDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PaymentMonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EmpTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents PaymentYearDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ViewButton As System.Windows.Forms.Button
End Class
