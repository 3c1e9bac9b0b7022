<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransportFeeForm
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
        Me.SettingsDataGridView = New System.Windows.Forms.DataGridView
        Me.SaveSettingsButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.ShowButton = New System.Windows.Forms.Button
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.RouteComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PointComboBox = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.MonthsCheckedListBox = New System.Windows.Forms.CheckedListBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.MonthComboBox = New System.Windows.Forms.ComboBox
        Me.ViewButton = New System.Windows.Forms.Button
        Me.TransportDataGridView = New System.Windows.Forms.DataGridView
        Me.MessageLabel = New System.Windows.Forms.Label
        CType(Me.SettingsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransportDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SettingsDataGridView
        '
        Me.SettingsDataGridView.AllowUserToDeleteRows = False
        Me.SettingsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.SettingsDataGridView.Location = New System.Drawing.Point(16, 12)
        Me.SettingsDataGridView.RowHeadersVisible = False
        Me.SettingsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SettingsDataGridView.Size = New System.Drawing.Size(604, 80)
        Me.SettingsDataGridView.Name = "SettingsDataGridView"
        Me.SettingsDataGridView.TabIndex = 0
        '
        'SaveSettingsButton
        '
        Me.SaveSettingsButton.Location = New System.Drawing.Point(16, 97)
        Me.SaveSettingsButton.Size = New System.Drawing.Size(110, 23)
        Me.SaveSettingsButton.Text = "Save Settings"
        Me.SaveSettingsButton.UseVisualStyleBackColor = True
        Me.SaveSettingsButton.Name = "SaveSettingsButton"
        Me.SaveSettingsButton.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 135)
        Me.Label1.Text = "Class:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(70, 131)
        Me.ClassComboBox.Size = New System.Drawing.Size(90, 24)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(175, 135)
        Me.Label2.Text = "Section:"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(240, 131)
        Me.SectionComboBox.Size = New System.Drawing.Size(70, 24)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.TabIndex = 5
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(325, 131)
        Me.ShowButton.Size = New System.Drawing.Size(75, 23)
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.TabIndex = 6
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.StudentsDataGridView.Location = New System.Drawing.Point(16, 164)
        Me.StudentsDataGridView.ReadOnly = True
        Me.StudentsDataGridView.RowHeadersVisible = False
        Me.StudentsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StudentsDataGridView.Size = New System.Drawing.Size(300, 220)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(330, 168)
        Me.Label3.Text = "Route:"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        '
        'RouteComboBox
        '
        Me.RouteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RouteComboBox.FormattingEnabled = True
        Me.RouteComboBox.Location = New System.Drawing.Point(400, 164)
        Me.RouteComboBox.Size = New System.Drawing.Size(220, 24)
        Me.RouteComboBox.Name = "RouteComboBox"
        Me.RouteComboBox.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(330, 200)
        Me.Label4.Text = "Stop:"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 10
        '
        'PointComboBox
        '
        Me.PointComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PointComboBox.FormattingEnabled = True
        Me.PointComboBox.Location = New System.Drawing.Point(400, 196)
        Me.PointComboBox.Size = New System.Drawing.Size(220, 24)
        Me.PointComboBox.Name = "PointComboBox"
        Me.PointComboBox.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 232)
        Me.Label5.Text = "Months:"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 12
        '
        'MonthsCheckedListBox
        '
        Me.MonthsCheckedListBox.CheckOnClick = True
        Me.MonthsCheckedListBox.FormattingEnabled = True
        Me.MonthsCheckedListBox.Location = New System.Drawing.Point(400, 228)
        Me.MonthsCheckedListBox.Size = New System.Drawing.Size(220, 120)
        Me.MonthsCheckedListBox.Name = "MonthsCheckedListBox"
        Me.MonthsCheckedListBox.TabIndex = 13
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(400, 356)
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.TabIndex = 14
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(480, 356)
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 398)
        Me.Label6.Text = "Month:"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        '
        'MonthComboBox
        '
        Me.MonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthComboBox.FormattingEnabled = True
        Me.MonthComboBox.Location = New System.Drawing.Point(70, 394)
        Me.MonthComboBox.Size = New System.Drawing.Size(120, 24)
        Me.MonthComboBox.Name = "MonthComboBox"
        Me.MonthComboBox.TabIndex = 17
        '
        'ViewButton
        '
        Me.ViewButton.Location = New System.Drawing.Point(200, 394)
        Me.ViewButton.Size = New System.Drawing.Size(75, 23)
        Me.ViewButton.Text = "View"
        Me.ViewButton.UseVisualStyleBackColor = True
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.TabIndex = 18
        '
        'TransportDataGridView
        '
        Me.TransportDataGridView.AllowUserToAddRows = False
        Me.TransportDataGridView.AllowUserToDeleteRows = False
        Me.TransportDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TransportDataGridView.Location = New System.Drawing.Point(16, 424)
        Me.TransportDataGridView.ReadOnly = True
        Me.TransportDataGridView.RowHeadersVisible = False
        Me.TransportDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TransportDataGridView.Size = New System.Drawing.Size(604, 70)
        Me.TransportDataGridView.Name = "TransportDataGridView"
        Me.TransportDataGridView.TabIndex = 19
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(16, 498)
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.TabIndex = 20
        '
        'TransportFeeForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.TransportDataGridView)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.MonthComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.MonthsCheckedListBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PointComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RouteComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SaveSettingsButton)
        Me.Controls.Add(Me.SettingsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TransportFeeForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Student Transport"
        CType(Me.SettingsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransportDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SettingsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveSettingsButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RouteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PointComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MonthsCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents TransportDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
