<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbsentsBetweenDatesForm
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
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.AbsentsCheckBox = New System.Windows.Forms.CheckBox
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.ChkOption = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RollNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AbsentDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Per = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ViewButton = New System.Windows.Forms.Button
        Me.SMSButton = New System.Windows.Forms.Button
        Me.EmailButton = New System.Windows.Forms.Button
        Me.ChkUnCheckBox = New System.Windows.Forms.CheckBox
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Location = New System.Drawing.Point(68, 15)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(87, 24)
        Me.ClassComboBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Class:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.Location = New System.Drawing.Point(202, 14)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(46, 24)
        Me.SectionComboBox.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(165, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Sec:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "From"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(68, 46)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(100, 20)
        Me.FromDateTimePicker.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(178, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "To"
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(206, 46)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(100, 20)
        Me.ToDateTimePicker.TabIndex = 7
        '
        'AbsentsCheckBox
        '
        Me.AbsentsCheckBox.AutoSize = True
        Me.AbsentsCheckBox.Checked = True
        Me.AbsentsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AbsentsCheckBox.Location = New System.Drawing.Point(270, 15)
        Me.AbsentsCheckBox.Name = "AbsentsCheckBox"
        Me.AbsentsCheckBox.Size = New System.Drawing.Size(106, 20)
        Me.AbsentsCheckBox.TabIndex = 4
        Me.AbsentsCheckBox.Text = "Absents Only"
        Me.AbsentsCheckBox.UseVisualStyleBackColor = True
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChkOption, Me.admin_no1, Me.RollNo, Me.StudentName, Me.AbsentDates, Me.Per})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(15, 76)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(667, 331)
        Me.StudentsDataGridView.TabIndex = 11
        '
        'ChkOption
        '
        Me.ChkOption.DataPropertyName = "ChkOption"
        Me.ChkOption.FalseValue = "N"
        Me.ChkOption.HeaderText = ""
        Me.ChkOption.Name = "ChkOption"
        Me.ChkOption.TrueValue = "Y"
        Me.ChkOption.Width = 30
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin_No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 80
        '
        'RollNo
        '
        Me.RollNo.DataPropertyName = "RollNo"
        Me.RollNo.HeaderText = "Roll_No"
        Me.RollNo.Name = "RollNo"
        Me.RollNo.ReadOnly = True
        Me.RollNo.Width = 60
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 200
        '
        'AbsentDates
        '
        Me.AbsentDates.DataPropertyName = "AbsentDates"
        Me.AbsentDates.HeaderText = "Absent Dates"
        Me.AbsentDates.Name = "AbsentDates"
        Me.AbsentDates.ReadOnly = True
        Me.AbsentDates.Width = 180
        '
        'Per
        '
        Me.Per.DataPropertyName = "Per"
        Me.Per.HeaderText = "Per(%)"
        Me.Per.Name = "Per"
        Me.Per.ReadOnly = True
        Me.Per.Width = 70
        '
        'ViewButton
        '
        Me.ViewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewButton.Location = New System.Drawing.Point(404, 15)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(69, 22)
        Me.ViewButton.TabIndex = 8
        Me.ViewButton.Text = "VIEW"
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'SMSButton
        '
        Me.SMSButton.Enabled = False
        Me.SMSButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSButton.Location = New System.Drawing.Point(479, 43)
        Me.SMSButton.Name = "SMSButton"
        Me.SMSButton.Size = New System.Drawing.Size(69, 22)
        Me.SMSButton.TabIndex = 10
        Me.SMSButton.Text = "SMS"
        Me.SMSButton.UseVisualStyleBackColor = True
        Me.SMSButton.Visible = False
        '
        'EmailButton
        '
        Me.EmailButton.Enabled = False
        Me.EmailButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailButton.Location = New System.Drawing.Point(404, 43)
        Me.EmailButton.Name = "EmailButton"
        Me.EmailButton.Size = New System.Drawing.Size(69, 22)
        Me.EmailButton.TabIndex = 9
        Me.EmailButton.Text = "EMAIL"
        Me.EmailButton.UseVisualStyleBackColor = True
        Me.EmailButton.Visible = False
        '
        'ChkUnCheckBox
        '
        Me.ChkUnCheckBox.AutoSize = True
        Me.ChkUnCheckBox.Location = New System.Drawing.Point(15, 410)
        Me.ChkUnCheckBox.Name = "ChkUnCheckBox"
        Me.ChkUnCheckBox.Size = New System.Drawing.Size(83, 20)
        Me.ChkUnCheckBox.TabIndex = 12
        Me.ChkUnCheckBox.Text = "Check All"
        Me.ChkUnCheckBox.UseVisualStyleBackColor = True
        '
        'AbsentsBetweenDatesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(696, 442)
        Me.Controls.Add(Me.ChkUnCheckBox)
        Me.Controls.Add(Me.SMSButton)
        Me.Controls.Add(Me.EmailButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.AbsentsCheckBox)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AbsentsBetweenDatesForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ABSENTS BETWEEN DATES"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents AbsentsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ChkOption As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RollNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AbsentDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents SMSButton As System.Windows.Forms.Button
    Friend WithEvents EmailButton As System.Windows.Forms.Button
    Friend WithEvents ChkUnCheckBox As System.Windows.Forms.CheckBox
End Class
