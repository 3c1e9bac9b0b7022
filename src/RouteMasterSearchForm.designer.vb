<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RouteMasterSearchForm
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
        Me.OHNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OHName1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.OverHeadsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OverHeadsDataGridView
        '
        Me.OverHeadsDataGridView.AllowUserToAddRows = False
        Me.OverHeadsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OverHeadsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.OverHeadsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OverHeadsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OHNo1, Me.SNo, Me.OHName1})
        Me.OverHeadsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.OverHeadsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.OverHeadsDataGridView.Location = New System.Drawing.Point(12, 21)
        Me.OverHeadsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.OverHeadsDataGridView.Name = "OverHeadsDataGridView"
        Me.OverHeadsDataGridView.ReadOnly = True
        Me.OverHeadsDataGridView.RowHeadersWidth = 21
        Me.OverHeadsDataGridView.Size = New System.Drawing.Size(333, 303)
        Me.OverHeadsDataGridView.TabIndex = 2
        '
        'OHNo1
        '
        Me.OHNo1.DataPropertyName = "Id"
        Me.OHNo1.HeaderText = "Id"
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
        Me.OHName1.DataPropertyName = "routeName"
        Me.OHName1.HeaderText = "Route Name"
        Me.OHName1.Name = "OHName1"
        Me.OHName1.ReadOnly = True
        Me.OHName1.Width = 240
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
        'RouteMasterSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(362, 345)
        Me.Controls.Add(Me.OverHeadsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RouteMasterSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Route Master Search"
        CType(Me.OverHeadsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents OverHeadsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents OHNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
