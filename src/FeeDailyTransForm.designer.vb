<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeeDailyTransForm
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.ShowButton = New System.Windows.Forms.Button
        Me.DailyFeesDataGridView = New System.Windows.Forms.DataGridView
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ReqColumnsCheckBox = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        CType(Me.DailyFeesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(254, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Date:"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(300, 5)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(101, 22)
        Me.tDateTimePicker.TabIndex = 8
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(407, 5)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(63, 25)
        Me.ShowButton.TabIndex = 9
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'DailyFeesDataGridView
        '
        Me.DailyFeesDataGridView.AllowUserToAddRows = False
        Me.DailyFeesDataGridView.AllowUserToDeleteRows = False
        Me.DailyFeesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DailyFeesDataGridView.Location = New System.Drawing.Point(14, 38)
        Me.DailyFeesDataGridView.Name = "DailyFeesDataGridView"
        Me.DailyFeesDataGridView.ReadOnly = True
        Me.DailyFeesDataGridView.Size = New System.Drawing.Size(968, 602)
        Me.DailyFeesDataGridView.TabIndex = 10
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(123, 5)
        Me.AcademicYearComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(121, 24)
        Me.AcademicYearComboBox.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Academic Year:"
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(476, 5)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(63, 25)
        Me.PrintButton.TabIndex = 34
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ReqColumnsCheckBox
        '
        Me.ReqColumnsCheckBox.AutoSize = True
        Me.ReqColumnsCheckBox.Location = New System.Drawing.Point(551, 9)
        Me.ReqColumnsCheckBox.Name = "ReqColumnsCheckBox"
        Me.ReqColumnsCheckBox.Size = New System.Drawing.Size(138, 20)
        Me.ReqColumnsCheckBox.TabIndex = 35
        Me.ReqColumnsCheckBox.Text = "Required Columns"
        Me.ReqColumnsCheckBox.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 646)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(968, 23)
        Me.ProgressBar1.TabIndex = 52
        '
        'FeeDailyTransForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 674)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ReqColumnsCheckBox)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DailyFeesDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(200, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FeeDailyTransForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DAILY FEE COLLECTION"
        CType(Me.DailyFeesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents DailyFeesDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ReqColumnsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
