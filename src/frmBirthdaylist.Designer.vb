<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBirthdaylist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBirthdaylist))
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtdueupto = New System.Windows.Forms.DateTimePicker
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButShow = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.Butexit = New System.Windows.Forms.Button
        Me.ButPrint = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 338
        Me.Label3.Text = "Date:"
        '
        'dtdueupto
        '
        Me.dtdueupto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtdueupto.Location = New System.Drawing.Point(55, 14)
        Me.dtdueupto.Name = "dtdueupto"
        Me.dtdueupto.Size = New System.Drawing.Size(87, 20)
        Me.dtdueupto.TabIndex = 337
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
        'ButShow
        '
        Me.ButShow.FlatAppearance.BorderSize = 0
        Me.ButShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButShow.ForeColor = System.Drawing.Color.Black
        Me.ButShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButShow.ImageIndex = 0
        Me.ButShow.ImageList = Me.ImageList1
        Me.ButShow.Location = New System.Drawing.Point(157, 13)
        Me.ButShow.Name = "ButShow"
        Me.ButShow.Size = New System.Drawing.Size(65, 22)
        Me.ButShow.TabIndex = 340
        Me.ButShow.Text = "SHOW"
        Me.ButShow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButShow.UseVisualStyleBackColor = True
        '
        'ListView3
        '
        Me.ListView3.AllowColumnReorder = True
        Me.ListView3.AllowDrop = True
        Me.ListView3.BackColor = System.Drawing.Color.White
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(13, 46)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(503, 370)
        Me.ListView3.TabIndex = 341
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Admin No"
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Student Name"
        Me.ColumnHeader8.Width = 192
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Medium"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Class"
        Me.ColumnHeader9.Width = 70
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Section"
        Me.ColumnHeader10.Width = 70
        '
        'Butexit
        '
        Me.Butexit.FlatAppearance.BorderSize = 0
        Me.Butexit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butexit.ForeColor = System.Drawing.Color.Black
        Me.Butexit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butexit.ImageIndex = 5
        Me.Butexit.ImageList = Me.ImageList1
        Me.Butexit.Location = New System.Drawing.Point(299, 13)
        Me.Butexit.Name = "Butexit"
        Me.Butexit.Size = New System.Drawing.Size(65, 22)
        Me.Butexit.TabIndex = 342
        Me.Butexit.Text = "EXIT"
        Me.Butexit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butexit.UseVisualStyleBackColor = True
        '
        'ButPrint
        '
        Me.ButPrint.FlatAppearance.BorderSize = 0
        Me.ButPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrint.ForeColor = System.Drawing.Color.Black
        Me.ButPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPrint.ImageIndex = 2
        Me.ButPrint.ImageList = Me.ImageList1
        Me.ButPrint.Location = New System.Drawing.Point(228, 13)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(65, 22)
        Me.ButPrint.TabIndex = 343
        Me.ButPrint.Text = "PRINT"
        Me.ButPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButPrint.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 423)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(495, 16)
        Me.MessageLabel.TabIndex = 344
        '
        'frmBirthdaylist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(531, 451)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.Butexit)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.ButShow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtdueupto)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBirthdaylist"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BIRTH DAY LIST"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtdueupto As System.Windows.Forms.DateTimePicker
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ButShow As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butexit As System.Windows.Forms.Button
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
