<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeadsSearchForm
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
        Me.OverHeadComboBox = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.HeadsDataGridView = New System.Windows.Forms.DataGridView()
        Me.HId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OHName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OHNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.HeadsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OverHeadComboBox
        '
        Me.OverHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OverHeadComboBox.FormattingEnabled = True
        Me.OverHeadComboBox.Location = New System.Drawing.Point(97, 17)
        Me.OverHeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.OverHeadComboBox.Name = "OverHeadComboBox"
        Me.OverHeadComboBox.Size = New System.Drawing.Size(250, 24)
        Me.OverHeadComboBox.TabIndex = 1
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(13, 20)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(77, 16)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Over Head:"
        '
        'HeadsDataGridView
        '
        Me.HeadsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HeadsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.HeadsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HeadsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HId, Me.SNo, Me.OHName, Me.OHNo})
        Me.HeadsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.HeadsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.HeadsDataGridView.Location = New System.Drawing.Point(12, 8)
        Me.HeadsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.HeadsDataGridView.Name = "HeadsDataGridView"
        Me.HeadsDataGridView.RowHeadersWidth = 21
        Me.HeadsDataGridView.Size = New System.Drawing.Size(346, 333)
        Me.HeadsDataGridView.TabIndex = 2
        '
        'HId
        '
        Me.HId.DataPropertyName = "Hid"
        Me.HId.HeaderText = "HId"
        Me.HId.Name = "HId"
        Me.HId.ReadOnly = True
        Me.HId.Visible = False
        Me.HId.Width = 40
        '
        'SNo
        '
        Me.SNo.HeaderText = "SNo"
        Me.SNo.Name = "SNo"
        Me.SNo.Width = 40
        '
        'OHName
        '
        Me.OHName.DataPropertyName = "HName"
        Me.OHName.HeaderText = "Head Name"
        Me.OHName.Name = "OHName"
        Me.OHName.Width = 270
        '
        'OHNo
        '
        Me.OHNo.DataPropertyName = "OHNo"
        Me.OHNo.HeaderText = "OHNo"
        Me.OHNo.Name = "OHNo"
        Me.OHNo.Visible = False
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(112, 26)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'HeadsSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(370, 351)
        Me.Controls.Add(Me.HeadsDataGridView)
        Me.Controls.Add(Me.OverHeadComboBox)
        Me.Controls.Add(Me.label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HeadsSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Heads Search"
        CType(Me.HeadsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents OverHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents HeadsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents HId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
