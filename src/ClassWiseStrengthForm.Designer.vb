<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassWiseStrengthForm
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ClassesCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.ClassesDataGridView = New System.Windows.Forms.DataGridView()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.SelectAllLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GenderRadioButton = New System.Windows.Forms.RadioButton()
        Me.CasteCategoryRadioButton = New System.Windows.Forms.RadioButton()
        Me.ReligionRadioButton = New System.Windows.Forms.RadioButton()
        CType(Me.ClassesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 9)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Class:"
        '
        'ClassesCheckedListBox
        '
        Me.ClassesCheckedListBox.CheckOnClick = True
        Me.ClassesCheckedListBox.FormattingEnabled = True
        Me.ClassesCheckedListBox.Location = New System.Drawing.Point(65, 12)
        Me.ClassesCheckedListBox.Name = "ClassesCheckedListBox"
        Me.ClassesCheckedListBox.Size = New System.Drawing.Size(101, 106)
        Me.ClassesCheckedListBox.TabIndex = 35
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(185, 12)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(59, 23)
        Me.ShowButton.TabIndex = 36
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'ClassesDataGridView
        '
        Me.ClassesDataGridView.AllowUserToAddRows = False
        Me.ClassesDataGridView.AllowUserToDeleteRows = False
        Me.ClassesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ClassesDataGridView.Location = New System.Drawing.Point(16, 140)
        Me.ClassesDataGridView.Name = "ClassesDataGridView"
        Me.ClassesDataGridView.ReadOnly = True
        Me.ClassesDataGridView.RowHeadersWidth = 21
        Me.ClassesDataGridView.Size = New System.Drawing.Size(750, 413)
        Me.ClassesDataGridView.TabIndex = 37
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(250, 12)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(59, 23)
        Me.PrintButton.TabIndex = 38
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'SelectAllLinkLabel
        '
        Me.SelectAllLinkLabel.AutoSize = True
        Me.SelectAllLinkLabel.Location = New System.Drawing.Point(62, 121)
        Me.SelectAllLinkLabel.Name = "SelectAllLinkLabel"
        Me.SelectAllLinkLabel.Size = New System.Drawing.Size(64, 16)
        Me.SelectAllLinkLabel.TabIndex = 39
        Me.SelectAllLinkLabel.TabStop = True
        Me.SelectAllLinkLabel.Text = "Select All"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ReligionRadioButton)
        Me.GroupBox1.Controls.Add(Me.CasteCategoryRadioButton)
        Me.GroupBox1.Controls.Add(Me.GenderRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(185, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(297, 47)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Type"
        '
        'GenderRadioButton
        '
        Me.GenderRadioButton.AutoSize = True
        Me.GenderRadioButton.Location = New System.Drawing.Point(6, 21)
        Me.GenderRadioButton.Name = "GenderRadioButton"
        Me.GenderRadioButton.Size = New System.Drawing.Size(71, 20)
        Me.GenderRadioButton.TabIndex = 0
        Me.GenderRadioButton.TabStop = True
        Me.GenderRadioButton.Text = "Gender"
        Me.GenderRadioButton.UseVisualStyleBackColor = True
        '
        'CasteCategoryRadioButton
        '
        Me.CasteCategoryRadioButton.AutoSize = True
        Me.CasteCategoryRadioButton.Checked = True
        Me.CasteCategoryRadioButton.Location = New System.Drawing.Point(83, 21)
        Me.CasteCategoryRadioButton.Name = "CasteCategoryRadioButton"
        Me.CasteCategoryRadioButton.Size = New System.Drawing.Size(119, 20)
        Me.CasteCategoryRadioButton.TabIndex = 1
        Me.CasteCategoryRadioButton.TabStop = True
        Me.CasteCategoryRadioButton.Text = "Caste Category"
        Me.CasteCategoryRadioButton.UseVisualStyleBackColor = True
        '
        'ReligionRadioButton
        '
        Me.ReligionRadioButton.AutoSize = True
        Me.ReligionRadioButton.Location = New System.Drawing.Point(208, 21)
        Me.ReligionRadioButton.Name = "ReligionRadioButton"
        Me.ReligionRadioButton.Size = New System.Drawing.Size(76, 20)
        Me.ReligionRadioButton.TabIndex = 2
        Me.ReligionRadioButton.TabStop = True
        Me.ReligionRadioButton.Text = "Religion"
        Me.ReligionRadioButton.UseVisualStyleBackColor = True
        '
        'ClassWiseStrengthForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(778, 565)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SelectAllLinkLabel)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ClassesDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ClassesCheckedListBox)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassWiseStrengthForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Class wise Strength"
        CType(Me.ClassesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClassesCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents ClassesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents SelectAllLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GenderRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReligionRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CasteCategoryRadioButton As System.Windows.Forms.RadioButton
End Class
