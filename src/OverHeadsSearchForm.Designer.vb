<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OverHeadsSearchForm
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
        Me.OverHeadsDataGridView = New System.Windows.Forms.DataGridView
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OHNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OHName1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OHType2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.OHType3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.OverHeadsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OverHeadsDataGridView
        '
        Me.OverHeadsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OverHeadsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.OverHeadsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OverHeadsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OHNo1, Me.SNo, Me.OHName1, Me.OHType2, Me.OHType3})
        Me.OverHeadsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.OverHeadsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.OverHeadsDataGridView.Location = New System.Drawing.Point(12, 21)
        Me.OverHeadsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.OverHeadsDataGridView.Name = "OverHeadsDataGridView"
        Me.OverHeadsDataGridView.RowHeadersWidth = 21
        Me.OverHeadsDataGridView.Size = New System.Drawing.Size(403, 260)
        Me.OverHeadsDataGridView.TabIndex = 1
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(153, 48)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'OHNo1
        '
        Me.OHNo1.DataPropertyName = "OHNo"
        Me.OHNo1.HeaderText = "OId"
        Me.OHNo1.Name = "OHNo1"
        Me.OHNo1.ReadOnly = True
        Me.OHNo1.Visible = False
        Me.OHNo1.Width = 40
        '
        'SNo
        '
        Me.SNo.HeaderText = "SNo"
        Me.SNo.Name = "SNo"
        Me.SNo.ReadOnly = True
        Me.SNo.Width = 40
        '
        'OHName1
        '
        Me.OHName1.DataPropertyName = "OHName"
        Me.OHName1.HeaderText = "Over Head Name"
        Me.OHName1.Name = "OHName1"
        Me.OHName1.Width = 240
        '
        'OHType2
        '
        Me.OHType2.HeaderText = "OHType"
        Me.OHType2.Items.AddRange(New Object() {"Income", "Expense", "Asset", "Liability"})
        Me.OHType2.Name = "OHType2"
        '
        'OHType3
        '
        Me.OHType3.DataPropertyName = "OHType"
        Me.OHType3.HeaderText = "OHType"
        Me.OHType3.Name = "OHType3"
        Me.OHType3.Visible = False
        '
        'OverHeadsSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(435, 304)
        Me.Controls.Add(Me.OverHeadsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OverHeadsSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Over Heads Search"
        CType(Me.OverHeadsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents OverHeadsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents OHNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHType2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents OHType3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
