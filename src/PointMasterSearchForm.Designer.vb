<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointMasterSearchForm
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
        Me.PointsDataGridView = New System.Windows.Forms.DataGridView()
        Me.HId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pointName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.routeId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RouteComboBox = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        CType(Me.PointsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PointsDataGridView
        '
        Me.PointsDataGridView.AllowUserToAddRows = False
        Me.PointsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PointsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PointsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PointsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HId, Me.SNo, Me.pointName, Me.amount, Me.routeId})
        Me.PointsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.PointsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.PointsDataGridView.Location = New System.Drawing.Point(21, 64)
        Me.PointsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.PointsDataGridView.Name = "PointsDataGridView"
        Me.PointsDataGridView.ReadOnly = True
        Me.PointsDataGridView.RowHeadersWidth = 21
        Me.PointsDataGridView.Size = New System.Drawing.Size(432, 301)
        Me.PointsDataGridView.TabIndex = 5
        '
        'HId
        '
        Me.HId.DataPropertyName = "ID"
        Me.HId.HeaderText = "ID"
        Me.HId.Name = "HId"
        Me.HId.ReadOnly = True
        Me.HId.Visible = False
        Me.HId.Width = 40
        '
        'SNo
        '
        Me.SNo.HeaderText = "SNo"
        Me.SNo.Name = "SNo"
        Me.SNo.ReadOnly = True
        Me.SNo.Width = 40
        '
        'pointName
        '
        Me.pointName.DataPropertyName = "pointName"
        Me.pointName.HeaderText = "Point Name"
        Me.pointName.Name = "pointName"
        Me.pointName.ReadOnly = True
        Me.pointName.Width = 270
        '
        'amount
        '
        Me.amount.DataPropertyName = "amount"
        Me.amount.HeaderText = "Amount"
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        Me.amount.Width = 70
        '
        'routeId
        '
        Me.routeId.DataPropertyName = "routeId"
        Me.routeId.HeaderText = "routeId"
        Me.routeId.Name = "routeId"
        Me.routeId.ReadOnly = True
        Me.routeId.Visible = False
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
        'RouteComboBox
        '
        Me.RouteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RouteComboBox.FormattingEnabled = True
        Me.RouteComboBox.Location = New System.Drawing.Point(102, 22)
        Me.RouteComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.RouteComboBox.Name = "RouteComboBox"
        Me.RouteComboBox.Size = New System.Drawing.Size(250, 24)
        Me.RouteComboBox.TabIndex = 4
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(18, 25)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(47, 16)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Route:"
        '
        'PointMasterSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 386)
        Me.Controls.Add(Me.PointsDataGridView)
        Me.Controls.Add(Me.RouteComboBox)
        Me.Controls.Add(Me.label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PointMasterSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Master Search"
        CType(Me.PointsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents PointsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents RouteComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pointName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents routeId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
