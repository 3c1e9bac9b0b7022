<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMasterSearchForm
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
        Me.ItemsDataGridView = New System.Windows.Forms.DataGridView()
        Me.itemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sale_Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.opBal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.purchaseUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saleUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ItemsDataGridView
        '
        Me.ItemsDataGridView.AllowUserToAddRows = False
        Me.ItemsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ItemsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.ItemsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.itemCode, Me.itemName, Me.sale_Price, Me.opBal, Me.purchaseUnit, Me.saleUnit})
        Me.ItemsDataGridView.ContextMenuStrip = Me.contextMenuStrip1
        Me.ItemsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.ItemsDataGridView.Location = New System.Drawing.Point(11, 37)
        Me.ItemsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.ItemsDataGridView.Name = "ItemsDataGridView"
        Me.ItemsDataGridView.RowHeadersWidth = 21
        Me.ItemsDataGridView.Size = New System.Drawing.Size(603, 288)
        Me.ItemsDataGridView.TabIndex = 2
        '
        'itemCode
        '
        Me.itemCode.DataPropertyName = "itemCode"
        Me.itemCode.HeaderText = "OId"
        Me.itemCode.Name = "itemCode"
        Me.itemCode.ReadOnly = True
        Me.itemCode.Visible = False
        Me.itemCode.Width = 40
        '
        'itemName
        '
        Me.itemName.DataPropertyName = "itemName"
        Me.itemName.HeaderText = "Item Name"
        Me.itemName.Name = "itemName"
        Me.itemName.Width = 150
        '
        'sale_Price
        '
        Me.sale_Price.DataPropertyName = "sale_Price"
        Me.sale_Price.HeaderText = "Sale Price"
        Me.sale_Price.Name = "sale_Price"
        '
        'opBal
        '
        Me.opBal.DataPropertyName = "opBal"
        Me.opBal.HeaderText = "Op.Balance"
        Me.opBal.Name = "opBal"
        '
        'purchaseUnit
        '
        Me.purchaseUnit.DataPropertyName = "purchaseUnit"
        Me.purchaseUnit.HeaderText = "Pur.Unit"
        Me.purchaseUnit.Name = "purchaseUnit"
        '
        'saleUnit
        '
        Me.saleUnit.DataPropertyName = "saleUnit"
        Me.saleUnit.HeaderText = "Sale.Unit"
        Me.saleUnit.Name = "saleUnit"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Group:"
        '
        'GroupComboBox
        '
        Me.GroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Location = New System.Drawing.Point(62, 6)
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(218, 24)
        Me.GroupComboBox.TabIndex = 4
        '
        'ItemMasterSearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(628, 337)
        Me.Controls.Add(Me.GroupComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ItemsDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemMasterSearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Master Search"
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ItemsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents itemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sale_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents opBal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents purchaseUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents saleUnit As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
