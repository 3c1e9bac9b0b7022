<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseReportsForm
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
        Me.SupplierRadioButton = New System.Windows.Forms.RadioButton
        Me.PurchaseAccountRadioButton = New System.Windows.Forms.RadioButton
        Me.SupplierComboBox = New System.Windows.Forms.ComboBox
        Me.PurchaseAccountComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.ShowButton = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SupplierRadioButton
        '
        Me.SupplierRadioButton.AutoSize = True
        Me.SupplierRadioButton.Location = New System.Drawing.Point(12, 12)
        Me.SupplierRadioButton.Name = "SupplierRadioButton"
        Me.SupplierRadioButton.Size = New System.Drawing.Size(76, 20)
        Me.SupplierRadioButton.TabIndex = 0
        Me.SupplierRadioButton.TabStop = True
        Me.SupplierRadioButton.Text = "Supplier"
        Me.SupplierRadioButton.UseVisualStyleBackColor = True
        '
        'PurchaseAccountRadioButton
        '
        Me.PurchaseAccountRadioButton.AutoSize = True
        Me.PurchaseAccountRadioButton.Location = New System.Drawing.Point(12, 49)
        Me.PurchaseAccountRadioButton.Name = "PurchaseAccountRadioButton"
        Me.PurchaseAccountRadioButton.Size = New System.Drawing.Size(134, 20)
        Me.PurchaseAccountRadioButton.TabIndex = 1
        Me.PurchaseAccountRadioButton.TabStop = True
        Me.PurchaseAccountRadioButton.Text = "Purchase Account"
        Me.PurchaseAccountRadioButton.UseVisualStyleBackColor = True
        '
        'SupplierComboBox
        '
        Me.SupplierComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SupplierComboBox.FormattingEnabled = True
        Me.SupplierComboBox.Location = New System.Drawing.Point(152, 8)
        Me.SupplierComboBox.Name = "SupplierComboBox"
        Me.SupplierComboBox.Size = New System.Drawing.Size(252, 24)
        Me.SupplierComboBox.TabIndex = 2
        '
        'PurchaseAccountComboBox
        '
        Me.PurchaseAccountComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PurchaseAccountComboBox.FormattingEnabled = True
        Me.PurchaseAccountComboBox.Location = New System.Drawing.Point(152, 45)
        Me.PurchaseAccountComboBox.Name = "PurchaseAccountComboBox"
        Me.PurchaseAccountComboBox.Size = New System.Drawing.Size(252, 24)
        Me.PurchaseAccountComboBox.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "From Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(152, 87)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(138, 22)
        Me.FromDateTimePicker.TabIndex = 5
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(152, 126)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(138, 22)
        Me.ToDateTimePicker.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "To Date:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(152, 165)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(60, 23)
        Me.ShowButton.TabIndex = 8
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.StatusProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 235)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(416, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = False
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(249, 17)
        Me.StatusLabel.Spring = True
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(150, 16)
        '
        'PurchaseReportsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(416, 257)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PurchaseAccountComboBox)
        Me.Controls.Add(Me.SupplierComboBox)
        Me.Controls.Add(Me.PurchaseAccountRadioButton)
        Me.Controls.Add(Me.SupplierRadioButton)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PurchaseReportsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Reports"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SupplierRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents PurchaseAccountRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SupplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PurchaseAccountComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
End Class
