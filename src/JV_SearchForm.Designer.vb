<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JV_SearchForm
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
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.label2 = New System.Windows.Forms.Label()
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.label1 = New System.Windows.Forms.Label()
        Me.JVDataGridView = New System.Windows.Forms.DataGridView()
        Me.trans_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mode_number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowButton = New System.Windows.Forms.Button()
        CType(Me.JVDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(267, 15)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(105, 22)
        Me.ToDateTimePicker.TabIndex = 13
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Location = New System.Drawing.Point(208, 18)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(60, 16)
        Me.label2.TabIndex = 12
        Me.label2.Text = "To Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(86, 15)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(105, 22)
        Me.FromDateTimePicker.TabIndex = 11
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Location = New System.Drawing.Point(12, 18)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(74, 16)
        Me.label1.TabIndex = 10
        Me.label1.Text = "From Date:"
        '
        'JVDataGridView
        '
        Me.JVDataGridView.AllowUserToAddRows = False
        Me.JVDataGridView.AllowUserToDeleteRows = False
        Me.JVDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.JVDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.trans_date, Me.mode_number, Me.SHName})
        Me.JVDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.JVDataGridView.Location = New System.Drawing.Point(12, 52)
        Me.JVDataGridView.Name = "JVDataGridView"
        Me.JVDataGridView.ReadOnly = True
        Me.JVDataGridView.Size = New System.Drawing.Size(442, 264)
        Me.JVDataGridView.TabIndex = 48
        '
        'trans_date
        '
        Me.trans_date.DataPropertyName = "tDate"
        Me.trans_date.HeaderText = "Date"
        Me.trans_date.Name = "trans_date"
        Me.trans_date.ReadOnly = True
        '
        'mode_number
        '
        Me.mode_number.DataPropertyName = "transNo"
        Me.mode_number.HeaderText = "JV No"
        Me.mode_number.Name = "mode_number"
        Me.mode_number.ReadOnly = True
        '
        'SHName
        '
        Me.SHName.DataPropertyName = "amount"
        Me.SHName.HeaderText = "Amount"
        Me.SHName.Name = "SHName"
        Me.SHName.ReadOnly = True
        Me.SHName.Width = 150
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
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(378, 14)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(67, 23)
        Me.ShowButton.TabIndex = 50
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'JV_SearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(473, 334)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.JVDataGridView)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JV_SearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JV Search"
        CType(Me.JVDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents JVDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents trans_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mode_number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
