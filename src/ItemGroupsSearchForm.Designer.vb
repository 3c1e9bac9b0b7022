<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemGroupsSearchForm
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
        Me.GroupsDataGridView = New System.Windows.Forms.DataGridView()
        Me.OHNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OHName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.GroupsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupsDataGridView
        '
        Me.GroupsDataGridView.AllowUserToAddRows = False
        Me.GroupsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GroupsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GroupsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GroupsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OHNo1, Me.SNo, Me.OHName1})
        Me.GroupsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.GroupsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.GroupsDataGridView.Location = New System.Drawing.Point(12, 15)
        Me.GroupsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.GroupsDataGridView.Name = "GroupsDataGridView"
        Me.GroupsDataGridView.RowHeadersWidth = 21
        Me.GroupsDataGridView.Size = New System.Drawing.Size(329, 260)
        Me.GroupsDataGridView.TabIndex = 2
        '
        'OHNo1
        '
        Me.OHNo1.DataPropertyName = "GroupID"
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
        Me.OHName1.DataPropertyName = "GroupName"
        Me.OHName1.HeaderText = "Group Name"
        Me.OHName1.Name = "OHName1"
        Me.OHName1.Width = 240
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
        'ItemGroupsSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(356, 292)
        Me.Controls.Add(Me.GroupsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemGroupsSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Groups Search"
        CType(Me.GroupsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents GroupsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OHNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OHName1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
