<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PickStudentsForm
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StudentsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ShowButton = New System.Windows.Forms.Button
        Me.TotalStudentsLabel = New System.Windows.Forms.Label
        Me.SectionComboBox = New STUDENTMANAGEMENTSYSTEM.SkinComboBox
        Me.ClassComboBox = New STUDENTMANAGEMENTSYSTEM.SkinComboBox
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Class:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(158, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Section:"
        '
        'StudentsListView
        '
        Me.StudentsListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StudentsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.StudentsListView.FullRowSelect = True
        Me.StudentsListView.Location = New System.Drawing.Point(15, 43)
        Me.StudentsListView.Name = "StudentsListView"
        Me.StudentsListView.Size = New System.Drawing.Size(439, 419)
        Me.StudentsListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.StudentsListView.TabIndex = 60
        Me.StudentsListView.UseCompatibleStateImageBehavior = False
        Me.StudentsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Admin No"
        Me.ColumnHeader1.Width = 78
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Student Name"
        Me.ColumnHeader2.Width = 279
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "AdmNo"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "grp"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "yea"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "sec"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "RollNo"
        Me.ColumnHeader7.Width = 61
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "medium"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "academicyear"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Admission_For"
        Me.ColumnHeader10.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Mobile"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Email"
        Me.ColumnHeader13.Width = 0
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(289, 11)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(65, 23)
        Me.ShowButton.TabIndex = 63
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        Me.ShowButton.Visible = False
        '
        'TotalStudentsLabel
        '
        Me.TotalStudentsLabel.AutoSize = True
        Me.TotalStudentsLabel.BackColor = System.Drawing.Color.Transparent
        Me.TotalStudentsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalStudentsLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalStudentsLabel.Location = New System.Drawing.Point(12, 465)
        Me.TotalStudentsLabel.Name = "TotalStudentsLabel"
        Me.TotalStudentsLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalStudentsLabel.Size = New System.Drawing.Size(88, 15)
        Me.TotalStudentsLabel.TabIndex = 64
        Me.TotalStudentsLabel.Text = "Total Students:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.BackColorGradient1 = System.Drawing.Color.Blue
        Me.SectionComboBox.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.SectionComboBox.BackColors = System.Drawing.SystemColors.Window
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.FocusBackColor = System.Drawing.Color.LightGray
        Me.SectionComboBox.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.SectionComboBox.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.SectionComboBox.FocusGradient = False
        Me.SectionComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionComboBox.Gradient = False
        Me.SectionComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.SectionComboBox.Location = New System.Drawing.Point(215, 11)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(68, 23)
        Me.SectionComboBox.TabIndex = 44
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
        Me.ClassComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassComboBox.Gradient = False
        Me.ClassComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassComboBox.Location = New System.Drawing.Point(55, 11)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(97, 23)
        Me.ClassComboBox.TabIndex = 42
        '
        'PickStudentsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(469, 486)
        Me.Controls.Add(Me.TotalStudentsLabel)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.StudentsListView)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PickStudentsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pick Students"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClassComboBox As SkinComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As SkinComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StudentsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TotalStudentsLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
End Class
