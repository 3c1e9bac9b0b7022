<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReligionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ReligionDataGridView As System.Windows.Forms.DataGridView
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ReligionDataGridView = New System.Windows.Forms.DataGridView()
        Me.religion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        CType(Me.ReligionDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReligionDataGridView
        '
        Me.ReligionDataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReligionDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ReligionDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.religion})
        Me.ReligionDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.ReligionDataGridView.Name = "ReligionDataGridView"
        Me.ReligionDataGridView.Size = New System.Drawing.Size(298, 250)
        Me.ReligionDataGridView.TabIndex = 37
        '
        'religion
        '
        Me.religion.DataPropertyName = "religion"
        Me.religion.HeaderText = "Religion"
        Me.religion.Name = "religion"
        Me.religion.Width = 250
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(249, 268)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(61, 23)
        Me.ShowButton.TabIndex = 38
        Me.ShowButton.Text = "Save"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(12, 275)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 39
        '
        'ReligionForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(322, 296)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ReligionDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReligionForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Religion Master"
        CType(Me.ReligionDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents religion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
