<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdmissionReportsForm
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"AdminNo", "admin_no1 as AdminNo", "12"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"StudentName", "First_name & ' ' & middle_name & ' ' & last_name as StudentName", "30"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"admindate", "AdminDate", "12"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Gender", "Gender", "6"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"DOB", "DOB", "12"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Category", "Category", "10"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Caste", "Caste", "10"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Religion", "Religion", "10"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"CasteCategory", "nationality as CasteCat", "9"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"City", "City", "12"}, -1)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClassComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FieldsListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GenderComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ReportFieldsDataGridView = New System.Windows.Forms.DataGridView()
        Me.Id_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selected_Col = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnName_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHead_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderNo_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShowCheckBox = New System.Windows.Forms.CheckBox()
        Me.SectionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OrderByComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.ReportFieldsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Class:"
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(124, 42)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(101, 24)
        Me.ClassComboBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Report Fields:"
        '
        'FieldsListView
        '
        Me.FieldsListView.CheckBoxes = True
        Me.FieldsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.FieldsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.StateImageIndex = 0
        ListViewItem9.StateImageIndex = 0
        ListViewItem10.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        Me.FieldsListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem2})
        Me.FieldsListView.Location = New System.Drawing.Point(615, 12)
        Me.FieldsListView.Name = "FieldsListView"
        Me.FieldsListView.Size = New System.Drawing.Size(250, 237)
        Me.FieldsListView.TabIndex = 3
        Me.FieldsListView.UseCompatibleStateImageBehavior = False
        Me.FieldsListView.View = System.Windows.Forms.View.Details
        Me.FieldsListView.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 230
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "MainName"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        Me.ColumnHeader3.Width = 0
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(17, 369)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(61, 23)
        Me.ShowButton.TabIndex = 4
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(124, 12)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(101, 24)
        Me.AcademicYearComboBox.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Academic Year:"
        '
        'GenderComboBox
        '
        Me.GenderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderComboBox.FormattingEnabled = True
        Me.GenderComboBox.Items.AddRange(New Object() {"Male", "Female", "All"})
        Me.GenderComboBox.Location = New System.Drawing.Point(124, 73)
        Me.GenderComboBox.Name = "GenderComboBox"
        Me.GenderComboBox.Size = New System.Drawing.Size(101, 24)
        Me.GenderComboBox.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Gender:"
        '
        'ReportFieldsDataGridView
        '
        Me.ReportFieldsDataGridView.AllowUserToAddRows = False
        Me.ReportFieldsDataGridView.AllowUserToDeleteRows = False
        Me.ReportFieldsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ReportFieldsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_Col, Me.Selected_Col, Me.ColumnName_Col, Me.ColumnHead_Col, Me.OrderNo_Col})
        Me.ReportFieldsDataGridView.Location = New System.Drawing.Point(17, 123)
        Me.ReportFieldsDataGridView.Name = "ReportFieldsDataGridView"
        Me.ReportFieldsDataGridView.RowHeadersWidth = 21
        Me.ReportFieldsDataGridView.Size = New System.Drawing.Size(442, 237)
        Me.ReportFieldsDataGridView.TabIndex = 9
        '
        'Id_Col
        '
        Me.Id_Col.DataPropertyName = "Id"
        Me.Id_Col.HeaderText = "Id"
        Me.Id_Col.Name = "Id_Col"
        Me.Id_Col.ReadOnly = True
        Me.Id_Col.Visible = False
        '
        'Selected_Col
        '
        Me.Selected_Col.DataPropertyName = "Selected"
        Me.Selected_Col.HeaderText = ""
        Me.Selected_Col.Name = "Selected_Col"
        Me.Selected_Col.Width = 40
        '
        'ColumnName_Col
        '
        Me.ColumnName_Col.DataPropertyName = "ColumnName"
        Me.ColumnName_Col.HeaderText = "Filed Name"
        Me.ColumnName_Col.Name = "ColumnName_Col"
        Me.ColumnName_Col.ReadOnly = True
        Me.ColumnName_Col.Width = 150
        '
        'ColumnHead_Col
        '
        Me.ColumnHead_Col.DataPropertyName = "ColumnHead"
        Me.ColumnHead_Col.HeaderText = "Report Column Head"
        Me.ColumnHead_Col.Name = "ColumnHead_Col"
        Me.ColumnHead_Col.Width = 150
        '
        'OrderNo_Col
        '
        Me.OrderNo_Col.DataPropertyName = "OrderNo"
        Me.OrderNo_Col.HeaderText = "Order"
        Me.OrderNo_Col.Name = "OrderNo_Col"
        Me.OrderNo_Col.Width = 50
        '
        'ShowCheckBox
        '
        Me.ShowCheckBox.AutoSize = True
        Me.ShowCheckBox.Location = New System.Drawing.Point(326, 366)
        Me.ShowCheckBox.Name = "ShowCheckBox"
        Me.ShowCheckBox.Size = New System.Drawing.Size(133, 20)
        Me.ShowCheckBox.TabIndex = 10
        Me.ShowCheckBox.Text = "Show Field Name"
        Me.ShowCheckBox.UseVisualStyleBackColor = True
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.Items.AddRange(New Object() {"", "All", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "R"})
        Me.SectionComboBox.Location = New System.Drawing.Point(309, 42)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(74, 24)
        Me.SectionComboBox.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(251, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Section"
        '
        'OrderByComboBox
        '
        Me.OrderByComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OrderByComboBox.Items.AddRange(New Object() {"Admin No", "Student Name"})
        Me.OrderByComboBox.Location = New System.Drawing.Point(309, 72)
        Me.OrderByComboBox.Name = "OrderByComboBox"
        Me.OrderByComboBox.Size = New System.Drawing.Size(150, 24)
        Me.OrderByComboBox.TabIndex = 63
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(251, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 15)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Order By:"
        '
        'AdmissionReportsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(481, 401)
        Me.Controls.Add(Me.OrderByComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ShowCheckBox)
        Me.Controls.Add(Me.ReportFieldsDataGridView)
        Me.Controls.Add(Me.GenderComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.FieldsListView)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdmissionReportsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admission Reports"
        CType(Me.ReportFieldsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FieldsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GenderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ReportFieldsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ShowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Id_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selected_Col As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnName_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHead_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderNo_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OrderByComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
