<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeemodify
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeemodify))
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtfirst = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtinstno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButReSave = New System.Windows.Forms.Button
        Me.ButClear = New System.Windows.Forms.Button
        Me.txtamt = New System.Windows.Forms.TextBox
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Amount"
        '
        'dtfirst
        '
        Me.dtfirst.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfirst.Location = New System.Drawing.Point(93, 37)
        Me.dtfirst.Name = "dtfirst"
        Me.dtfirst.Size = New System.Drawing.Size(84, 20)
        Me.dtfirst.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(15, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "Due Date"
        '
        'txtinstno
        '
        Me.txtinstno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtinstno.Location = New System.Drawing.Point(93, 13)
        Me.txtinstno.MaxLength = 75
        Me.txtinstno.Name = "txtinstno"
        Me.txtinstno.Size = New System.Drawing.Size(84, 20)
        Me.txtinstno.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "No.of.Inst"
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
        'ButReSave
        '
        Me.ButReSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButReSave.FlatAppearance.BorderSize = 0
        Me.ButReSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButReSave.ForeColor = System.Drawing.Color.Black
        Me.ButReSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButReSave.ImageIndex = 0
        Me.ButReSave.ImageList = Me.ImageList1
        Me.ButReSave.Location = New System.Drawing.Point(18, 100)
        Me.ButReSave.Name = "ButReSave"
        Me.ButReSave.Size = New System.Drawing.Size(65, 22)
        Me.ButReSave.TabIndex = 27
        Me.ButReSave.Text = "SAVE"
        Me.ButReSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButReSave.UseVisualStyleBackColor = True
        '
        'ButClear
        '
        Me.ButClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButClear.FlatAppearance.BorderSize = 0
        Me.ButClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClear.ForeColor = System.Drawing.Color.Black
        Me.ButClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButClear.ImageIndex = 5
        Me.ButClear.ImageList = Me.ImageList1
        Me.ButClear.Location = New System.Drawing.Point(93, 100)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(71, 22)
        Me.ButClear.TabIndex = 28
        Me.ButClear.Text = "CANCEL"
        Me.ButClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButClear.UseVisualStyleBackColor = True
        '
        'txtamt
        '
        Me.txtamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtamt.Location = New System.Drawing.Point(93, 62)
        Me.txtamt.MaxLength = 75
        Me.txtamt.Name = "txtamt"
        Me.txtamt.Size = New System.Drawing.Size(84, 20)
        Me.txtamt.TabIndex = 29
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 138)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(166, 16)
        Me.MessageLabel.TabIndex = 30
        '
        'frmFeemodify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(202, 166)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.txtamt)
        Me.Controls.Add(Me.ButReSave)
        Me.Controls.Add(Me.ButClear)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtfirst)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtinstno)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeemodify"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FEE MODIFY"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtfirst As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtinstno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ButReSave As System.Windows.Forms.Button
    Friend WithEvents ButClear As System.Windows.Forms.Button
    Friend WithEvents txtamt As System.Windows.Forms.TextBox
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
