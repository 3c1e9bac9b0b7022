<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassWiseStudentDuesForm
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToMonthPicker = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromMonthPicker = New System.Windows.Forms.DateTimePicker
        Me.ShowButton = New System.Windows.Forms.Button
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.DuesDataGridView = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ClassComboBox = New STUDENTMANAGEMENTSYSTEM.SkinComboBox
        Me.ReqColumnsCheckBox = New System.Windows.Forms.CheckBox
        CType(Me.DuesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(438, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "As On:"
        '
        'ToMonthPicker
        '
        Me.ToMonthPicker.CustomFormat = "MMM-yyyy"
        Me.ToMonthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToMonthPicker.Location = New System.Drawing.Point(492, 16)
        Me.ToMonthPicker.Name = "ToMonthPicker"
        Me.ToMonthPicker.Size = New System.Drawing.Size(87, 22)
        Me.ToMonthPicker.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(376, -6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "From Month:"
        Me.Label1.Visible = False
        '
        'FromMonthPicker
        '
        Me.FromMonthPicker.CustomFormat = "MMM-yyyy"
        Me.FromMonthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromMonthPicker.Location = New System.Drawing.Point(464, -9)
        Me.FromMonthPicker.Name = "FromMonthPicker"
        Me.FromMonthPicker.Size = New System.Drawing.Size(87, 22)
        Me.FromMonthPicker.TabIndex = 43
        Me.FromMonthPicker.Visible = False
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(585, 15)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(63, 23)
        Me.ShowButton.TabIndex = 42
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(124, 16)
        Me.AcademicYearComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(121, 24)
        Me.AcademicYearComboBox.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(13, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Academic Year:"
        '
        'DuesDataGridView
        '
        Me.DuesDataGridView.AllowUserToAddRows = False
        Me.DuesDataGridView.AllowUserToDeleteRows = False
        Me.DuesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DuesDataGridView.Location = New System.Drawing.Point(16, 49)
        Me.DuesDataGridView.Name = "DuesDataGridView"
        Me.DuesDataGridView.ReadOnly = True
        Me.DuesDataGridView.Size = New System.Drawing.Size(962, 591)
        Me.DuesDataGridView.TabIndex = 47
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(251, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Class:"
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(654, 15)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(55, 23)
        Me.PrintButton.TabIndex = 50
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 646)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(962, 23)
        Me.ProgressBar1.TabIndex = 51
        '
        'ClassComboBox
        '
        Me.ClassComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.ClassComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.ClassComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.ClassComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.ClassComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.ClassComboBox.FocusGradient = False
        Me.ClassComboBox.Gradient = False
        Me.ClassComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassComboBox.Location = New System.Drawing.Point(302, 16)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(121, 24)
        Me.ClassComboBox.TabIndex = 49
        '
        'ReqColumnsCheckBox
        '
        Me.ReqColumnsCheckBox.AutoSize = True
        Me.ReqColumnsCheckBox.Location = New System.Drawing.Point(715, 17)
        Me.ReqColumnsCheckBox.Name = "ReqColumnsCheckBox"
        Me.ReqColumnsCheckBox.Size = New System.Drawing.Size(138, 20)
        Me.ReqColumnsCheckBox.TabIndex = 52
        Me.ReqColumnsCheckBox.Text = "Required Columns"
        Me.ReqColumnsCheckBox.UseVisualStyleBackColor = True
        '
        'ClassWiseStudentDuesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 674)
        Me.Controls.Add(Me.ReqColumnsCheckBox)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DuesDataGridView)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToMonthPicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FromMonthPicker)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassWiseStudentDuesForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dues"
        CType(Me.DuesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToMonthPicker As System.Windows.Forms.DateTimePicker
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromMonthPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Private WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DuesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ClassComboBox As SkinComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ReqColumnsCheckBox As System.Windows.Forms.CheckBox
End Class
