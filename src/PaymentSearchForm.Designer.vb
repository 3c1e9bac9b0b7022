<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentSearchForm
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
        Me.components = New System.ComponentModel.Container()
        Me.PaymentDataGridView = New System.Windows.Forms.DataGridView()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.label2 = New System.Windows.Forms.Label()
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.label1 = New System.Windows.Forms.Label()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.transID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.transNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PaymentDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PaymentDataGridView
        '
        Me.PaymentDataGridView.AllowUserToAddRows = False
        Me.PaymentDataGridView.AllowUserToDeleteRows = False
        Me.PaymentDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PaymentDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.transID, Me.HNo, Me.tDate, Me.transNo, Me.PaymentMode, Me.amount})
        Me.PaymentDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.PaymentDataGridView.Location = New System.Drawing.Point(15, 54)
        Me.PaymentDataGridView.Name = "PaymentDataGridView"
        Me.PaymentDataGridView.ReadOnly = True
        Me.PaymentDataGridView.Size = New System.Drawing.Size(551, 264)
        Me.PaymentDataGridView.TabIndex = 5
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(123, 26)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(267, 15)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(105, 22)
        Me.ToDateTimePicker.TabIndex = 3
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Location = New System.Drawing.Point(208, 18)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(60, 16)
        Me.label2.TabIndex = 2
        Me.label2.Text = "To Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(86, 15)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(105, 22)
        Me.FromDateTimePicker.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Location = New System.Drawing.Point(12, 18)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(74, 16)
        Me.label1.TabIndex = 0
        Me.label1.Text = "From Date:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(378, 14)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(67, 23)
        Me.ShowButton.TabIndex = 4
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'transID
        '
        Me.transID.DataPropertyName = "transID"
        Me.transID.HeaderText = "id"
        Me.transID.Name = "transID"
        Me.transID.ReadOnly = True
        Me.transID.Visible = False
        '
        'HNo
        '
        Me.HNo.DataPropertyName = "sys_number"
        Me.HNo.HeaderText = "HNo"
        Me.HNo.Name = "HNo"
        Me.HNo.ReadOnly = True
        Me.HNo.Visible = False
        '
        'tDate
        '
        Me.tDate.DataPropertyName = "tDate"
        Me.tDate.HeaderText = "Date"
        Me.tDate.Name = "tDate"
        Me.tDate.ReadOnly = True
        '
        'transNo
        '
        Me.transNo.DataPropertyName = "transNo"
        Me.transNo.HeaderText = "Voucher.No"
        Me.transNo.Name = "transNo"
        Me.transNo.ReadOnly = True
        '
        'PaymentMode
        '
        Me.PaymentMode.DataPropertyName = "PaymentMode"
        Me.PaymentMode.HeaderText = "Sub Head"
        Me.PaymentMode.Name = "PaymentMode"
        Me.PaymentMode.ReadOnly = True
        Me.PaymentMode.Width = 150
        '
        'amount
        '
        Me.amount.DataPropertyName = "amount"
        Me.amount.HeaderText = "Amount"
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        Me.amount.Width = 130
        '
        'PaymentSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(585, 334)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.PaymentDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaymentSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Search"
        CType(Me.PaymentDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents PaymentDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents transID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents transNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents amount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
