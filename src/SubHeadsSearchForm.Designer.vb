<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubHeadsSearchForm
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
        Me.SubHeadsDataGridView = New System.Windows.Forms.DataGridView()
        Me.SHNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OHNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeadComboBox = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.OverHeadComboBox = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        CType(Me.SubHeadsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SubHeadsDataGridView
        '
        Me.SubHeadsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SubHeadsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.SubHeadsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SubHeadsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHNo1, Me.SNo, Me.SHName, Me.HNo, Me.OHNo})
        Me.SubHeadsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.SubHeadsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.SubHeadsDataGridView.Location = New System.Drawing.Point(16, 34)
        Me.SubHeadsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.SubHeadsDataGridView.Name = "SubHeadsDataGridView"
        Me.SubHeadsDataGridView.RowHeadersWidth = 21
        Me.SubHeadsDataGridView.Size = New System.Drawing.Size(331, 330)
        Me.SubHeadsDataGridView.TabIndex = 4
        '
        'SHNo1
        '
        Me.SHNo1.DataPropertyName = "SHNo"
        Me.SHNo1.HeaderText = "SHNo"
        Me.SHNo1.Name = "SHNo1"
        Me.SHNo1.Visible = False
        '
        'SNo
        '
        Me.SNo.HeaderText = "SNo"
        Me.SNo.Name = "SNo"
        Me.SNo.ReadOnly = True
        Me.SNo.Width = 40
        '
        'SHName
        '
        Me.SHName.DataPropertyName = "SHName"
        Me.SHName.HeaderText = "Sub Head Name"
        Me.SHName.Name = "SHName"
        Me.SHName.Width = 260
        '
        'HNo
        '
        Me.HNo.DataPropertyName = "HNo"
        Me.HNo.HeaderText = "HNo"
        Me.HNo.Name = "HNo"
        Me.HNo.Visible = False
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
        'HeadComboBox
        '
        Me.HeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HeadComboBox.FormattingEnabled = True
        Me.HeadComboBox.Location = New System.Drawing.Point(97, 3)
        Me.HeadComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.HeadComboBox.Name = "HeadComboBox"
        Me.HeadComboBox.Size = New System.Drawing.Size(250, 24)
        Me.HeadComboBox.TabIndex = 3
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(13, 6)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(45, 16)
        Me.label4.TabIndex = 2
        Me.label4.Text = "Head:"
        '
        'OverHeadComboBox
        '
        Me.OverHeadComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OverHeadComboBox.FormattingEnabled = True
        Me.OverHeadComboBox.Location = New System.Drawing.Point(97, 206)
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
        Me.label2.Location = New System.Drawing.Point(13, 209)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(77, 16)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Over Head:"
        '
        'SubHeadsSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(368, 384)
        Me.Controls.Add(Me.SubHeadsDataGridView)
        Me.Controls.Add(Me.HeadComboBox)
        Me.Controls.Add(Me.OverHeadComboBox)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubHeadsSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sub Heads Search"
        CType(Me.SubHeadsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents SubHeadsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents HeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents OverHeadComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SHNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
