<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeeCollectionForm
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
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox
        Me.PickButton = New System.Windows.Forms.Button
        Me.StudentNameLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.ReceiptNoTextBox = New System.Windows.Forms.TextBox
        Me.DuesListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.ConcessionTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.RemarksTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TotalTextBox = New System.Windows.Forms.TextBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Admin.No:"
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(82, 6)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.ReadOnly = True
        Me.AdminNoTextBox.Size = New System.Drawing.Size(79, 21)
        Me.AdminNoTextBox.TabIndex = 1
        '
        'PickButton
        '
        Me.PickButton.Location = New System.Drawing.Point(167, 6)
        Me.PickButton.Name = "PickButton"
        Me.PickButton.Size = New System.Drawing.Size(27, 21)
        Me.PickButton.TabIndex = 2
        Me.PickButton.Text = "..."
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'StudentNameLabel
        '
        Me.StudentNameLabel.AutoSize = True
        Me.StudentNameLabel.Location = New System.Drawing.Point(200, 9)
        Me.StudentNameLabel.Name = "StudentNameLabel"
        Me.StudentNameLabel.Size = New System.Drawing.Size(0, 15)
        Me.StudentNameLabel.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Date:"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tDateTimePicker.Location = New System.Drawing.Point(82, 35)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(112, 21)
        Me.tDateTimePicker.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Receipt No:"
        '
        'ReceiptNoTextBox
        '
        Me.ReceiptNoTextBox.Location = New System.Drawing.Point(278, 35)
        Me.ReceiptNoTextBox.Name = "ReceiptNoTextBox"
        Me.ReceiptNoTextBox.ReadOnly = True
        Me.ReceiptNoTextBox.Size = New System.Drawing.Size(120, 21)
        Me.ReceiptNoTextBox.TabIndex = 7
        '
        'DuesListView
        '
        Me.DuesListView.CheckBoxes = True
        Me.DuesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.DuesListView.FullRowSelect = True
        Me.DuesListView.Location = New System.Drawing.Point(12, 64)
        Me.DuesListView.Name = "DuesListView"
        Me.DuesListView.Size = New System.Drawing.Size(386, 220)
        Me.DuesListView.TabIndex = 8
        Me.DuesListView.UseCompatibleStateImageBehavior = False
        Me.DuesListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Particulars"
        Me.ColumnHeader1.Width = 170
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Due"
        Me.ColumnHeader2.Width = 110
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Amount"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 80
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 295)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Concession:"
        '
        'ConcessionTextBox
        '
        Me.ConcessionTextBox.Location = New System.Drawing.Point(90, 292)
        Me.ConcessionTextBox.Name = "ConcessionTextBox"
        Me.ConcessionTextBox.Size = New System.Drawing.Size(70, 21)
        Me.ConcessionTextBox.TabIndex = 10
        Me.ConcessionTextBox.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(166, 295)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Remarks:"
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Location = New System.Drawing.Point(230, 292)
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.Size = New System.Drawing.Size(168, 21)
        Me.RemarksTextBox.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 324)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Total:"
        '
        'TotalTextBox
        '
        Me.TotalTextBox.Location = New System.Drawing.Point(90, 321)
        Me.TotalTextBox.Name = "TotalTextBox"
        Me.TotalTextBox.ReadOnly = True
        Me.TotalTextBox.Size = New System.Drawing.Size(70, 21)
        Me.TotalTextBox.TabIndex = 14
        Me.TotalTextBox.Text = "0"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(335, 319)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(63, 25)
        Me.SaveButton.TabIndex = 15
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.ForeColor = System.Drawing.Color.Red
        Me.MessageLabel.Location = New System.Drawing.Point(12, 352)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 15)
        Me.MessageLabel.TabIndex = 16
        '
        'FeeCollectionForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(410, 376)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TotalTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RemarksTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ConcessionTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DuesListView)
        Me.Controls.Add(Me.ReceiptNoTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StudentNameLabel)
        Me.Controls.Add(Me.PickButton)
        Me.Controls.Add(Me.AdminNoTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FeeCollectionForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fee Collection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PickButton As System.Windows.Forms.Button
    Friend WithEvents StudentNameLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReceiptNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DuesListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ConcessionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
