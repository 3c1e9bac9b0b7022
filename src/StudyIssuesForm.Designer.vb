<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudyIssuesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StudyIssuesForm))
        Me.Label14 = New System.Windows.Forms.Label
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.tDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdminNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FatherName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JoinClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PresentClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nationality = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PromQualified = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Academic.Year:"
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Items.AddRange(New Object() {"2006-07", "2007-08", "2008-09", "2009-10", "2010-11", "", ""})
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(119, 6)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(111, 24)
        Me.AcademicYearComboBox.TabIndex = 29
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tDate, Me.AdminNo, Me.StudentName, Me.FatherName, Me.DOB, Me.JoinClass, Me.PresentClass, Me.Nationality, Me.PromQualified})
        Me.DataGridView1.Location = New System.Drawing.Point(15, 36)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 20
        Me.DataGridView1.Size = New System.Drawing.Size(846, 457)
        Me.DataGridView1.TabIndex = 30
        '
        'tDate
        '
        Me.tDate.DataPropertyName = "tDate"
        Me.tDate.HeaderText = "Issue Date"
        Me.tDate.Name = "tDate"
        Me.tDate.ReadOnly = True
        '
        'AdminNo
        '
        Me.AdminNo.DataPropertyName = "AdminNo"
        Me.AdminNo.HeaderText = "Admin No"
        Me.AdminNo.Name = "AdminNo"
        Me.AdminNo.ReadOnly = True
        Me.AdminNo.Width = 60
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 150
        '
        'FatherName
        '
        Me.FatherName.DataPropertyName = "FatherName"
        Me.FatherName.HeaderText = "FatherName"
        Me.FatherName.Name = "FatherName"
        Me.FatherName.ReadOnly = True
        Me.FatherName.Width = 120
        '
        'DOB
        '
        Me.DOB.DataPropertyName = "DOB"
        Me.DOB.HeaderText = "DOB"
        Me.DOB.Name = "DOB"
        Me.DOB.ReadOnly = True
        Me.DOB.Width = 70
        '
        'JoinClass
        '
        Me.JoinClass.DataPropertyName = "JoinClass"
        Me.JoinClass.HeaderText = "Join Class"
        Me.JoinClass.Name = "JoinClass"
        Me.JoinClass.ReadOnly = True
        Me.JoinClass.Width = 50
        '
        'PresentClass
        '
        Me.PresentClass.DataPropertyName = "PresentClass"
        Me.PresentClass.HeaderText = "Present Class"
        Me.PresentClass.Name = "PresentClass"
        Me.PresentClass.ReadOnly = True
        Me.PresentClass.Width = 70
        '
        'Nationality
        '
        Me.Nationality.DataPropertyName = "JoinAYear"
        Me.Nationality.HeaderText = "Join Year"
        Me.Nationality.Name = "Nationality"
        Me.Nationality.ReadOnly = True
        Me.Nationality.Width = 90
        '
        'PromQualified
        '
        Me.PromQualified.DataPropertyName = "PresentAYear"
        Me.PromQualified.HeaderText = "Present Year"
        Me.PromQualified.Name = "PromQualified"
        Me.PromQualified.ReadOnly = True
        Me.PromQualified.Width = 90
        '
        'StudyIssuesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(878, 505)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudyIssuesForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Study Issues"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdminNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FatherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JoinClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresentClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nationality As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PromQualified As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
