<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButExit = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.StoresEntry = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.STORESMODIFY = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.STORESDELETE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.accountsentry = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.accountsmodify = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.accountsdelete = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.payrollentry = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.payrollmodify = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.payrolldelete = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.receiptNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PrintType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column11, Me.StoresEntry, Me.STORESMODIFY, Me.STORESDELETE, Me.accountsentry, Me.accountsmodify, Me.accountsdelete, Me.payrollentry, Me.payrollmodify, Me.payrolldelete, Me.receiptNo, Me.PrintType})
        Me.DataGridView1.Location = New System.Drawing.Point(15, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(598, 267)
        Me.DataGridView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'ButSave
        '
        Me.ButSave.FlatAppearance.BorderSize = 0
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.ForeColor = System.Drawing.Color.Black
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSave.ImageIndex = 0
        Me.ButSave.ImageList = Me.ImageList1
        Me.ButSave.Location = New System.Drawing.Point(199, 303)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(65, 22)
        Me.ButSave.TabIndex = 17
        Me.ButSave.Text = "SAVE"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'ButExit
        '
        Me.ButExit.FlatAppearance.BorderSize = 0
        Me.ButExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButExit.ForeColor = System.Drawing.Color.Black
        Me.ButExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButExit.ImageIndex = 5
        Me.ButExit.ImageList = Me.ImageList1
        Me.ButExit.Location = New System.Drawing.Point(270, 303)
        Me.ButExit.Name = "ButExit"
        Me.ButExit.Size = New System.Drawing.Size(65, 22)
        Me.ButExit.TabIndex = 18
        Me.ButExit.Text = "EXIT"
        Me.ButExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButExit.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(233, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(299, 16)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "U S E R   P R I V I L E G E S"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 334)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(591, 16)
        Me.MessageLabel.TabIndex = 26
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "userid"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "USERID"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "pwd"
        Me.Column2.HeaderText = "PASSWORD"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 75
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "feeentry"
        Me.Column3.HeaderText = "FEE ENTRY"
        Me.Column3.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        Me.Column3.Width = 50
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "feedelete"
        Me.Column5.HeaderText = "FEE DELETE"
        Me.Column5.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        Me.Column5.Width = 50
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "marksentry"
        Me.Column6.HeaderText = "MARKS ENTRY"
        Me.Column6.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column6.Visible = False
        Me.Column6.Width = 50
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "marksmodify"
        Me.Column7.HeaderText = "MARKS EDIT"
        Me.Column7.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column7.Visible = False
        Me.Column7.Width = 50
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "marksdelete"
        Me.Column8.HeaderText = "MARKS DELETE"
        Me.Column8.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column8.Visible = False
        Me.Column8.Width = 50
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "attnentry"
        Me.Column9.HeaderText = "ATTENDANCE ENTRY"
        Me.Column9.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column9.Width = 150
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "attndelete"
        Me.Column11.HeaderText = "ATTENDANCE DELETE"
        Me.Column11.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.Column11.Name = "Column11"
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column11.Width = 150
        '
        'StoresEntry
        '
        Me.StoresEntry.DataPropertyName = "storesentry"
        Me.StoresEntry.HeaderText = "STORES ENTRY"
        Me.StoresEntry.Items.AddRange(New Object() {"Yes", "No"})
        Me.StoresEntry.Name = "StoresEntry"
        Me.StoresEntry.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StoresEntry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StoresEntry.Visible = False
        Me.StoresEntry.Width = 55
        '
        'STORESMODIFY
        '
        Me.STORESMODIFY.DataPropertyName = "storesmodify"
        Me.STORESMODIFY.HeaderText = "STORES EDIT"
        Me.STORESMODIFY.Items.AddRange(New Object() {"Yes", "No"})
        Me.STORESMODIFY.Name = "STORESMODIFY"
        Me.STORESMODIFY.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STORESMODIFY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.STORESMODIFY.Visible = False
        Me.STORESMODIFY.Width = 55
        '
        'STORESDELETE
        '
        Me.STORESDELETE.DataPropertyName = "storesdelete"
        Me.STORESDELETE.HeaderText = "STORES DELETE"
        Me.STORESDELETE.Items.AddRange(New Object() {"Yes", "No"})
        Me.STORESDELETE.Name = "STORESDELETE"
        Me.STORESDELETE.Visible = False
        Me.STORESDELETE.Width = 55
        '
        'accountsentry
        '
        Me.accountsentry.DataPropertyName = "accountsentry"
        Me.accountsentry.HeaderText = "ACCOUNTS ENTRY"
        Me.accountsentry.Items.AddRange(New Object() {"Yes", "No"})
        Me.accountsentry.Name = "accountsentry"
        Me.accountsentry.Visible = False
        Me.accountsentry.Width = 65
        '
        'accountsmodify
        '
        Me.accountsmodify.DataPropertyName = "accountsmodify"
        Me.accountsmodify.HeaderText = "ACCOUNTS EDIT"
        Me.accountsmodify.Items.AddRange(New Object() {"Yes", "No"})
        Me.accountsmodify.Name = "accountsmodify"
        Me.accountsmodify.Visible = False
        Me.accountsmodify.Width = 65
        '
        'accountsdelete
        '
        Me.accountsdelete.DataPropertyName = "accountsdelete"
        Me.accountsdelete.HeaderText = "ACCOUNTS DELETE"
        Me.accountsdelete.Items.AddRange(New Object() {"Yes", "No"})
        Me.accountsdelete.Name = "accountsdelete"
        Me.accountsdelete.Visible = False
        Me.accountsdelete.Width = 65
        '
        'payrollentry
        '
        Me.payrollentry.DataPropertyName = "payrollentry"
        Me.payrollentry.HeaderText = "PAYROLL ENTRY"
        Me.payrollentry.Items.AddRange(New Object() {"Yes", "No"})
        Me.payrollentry.Name = "payrollentry"
        Me.payrollentry.Visible = False
        Me.payrollentry.Width = 60
        '
        'payrollmodify
        '
        Me.payrollmodify.DataPropertyName = "payrollmodify"
        Me.payrollmodify.HeaderText = "PAYROLL EDIT"
        Me.payrollmodify.Items.AddRange(New Object() {"Yes", "No"})
        Me.payrollmodify.Name = "payrollmodify"
        Me.payrollmodify.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.payrollmodify.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.payrollmodify.Visible = False
        Me.payrollmodify.Width = 60
        '
        'payrolldelete
        '
        Me.payrolldelete.DataPropertyName = "payrolldelete"
        Me.payrolldelete.HeaderText = "PAYROLL DELETE"
        Me.payrolldelete.Items.AddRange(New Object() {"Yes", "No"})
        Me.payrolldelete.Name = "payrolldelete"
        Me.payrolldelete.Visible = False
        Me.payrolldelete.Width = 60
        '
        'receiptNo
        '
        Me.receiptNo.DataPropertyName = "ReceiptNo"
        Me.receiptNo.HeaderText = "RECEIPT NO"
        Me.receiptNo.Items.AddRange(New Object() {"Enable", "Disable"})
        Me.receiptNo.Name = "receiptNo"
        Me.receiptNo.Visible = False
        Me.receiptNo.Width = 60
        '
        'PrintType
        '
        Me.PrintType.DataPropertyName = "PrintType"
        Me.PrintType.HeaderText = "PRINT TYPE"
        Me.PrintType.Items.AddRange(New Object() {"Dos", "Window"})
        Me.PrintType.Name = "PrintType"
        Me.PrintType.Width = 80
        '
        'frmUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(627, 362)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButExit)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.DataGridView1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUsers"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "USERS CREATION AND PRIVILEGES"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButExit As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents StoresEntry As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents STORESMODIFY As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents STORESDELETE As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents accountsentry As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents accountsmodify As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents accountsdelete As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents payrollentry As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents payrollmodify As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents payrolldelete As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents receiptNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PrintType As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
