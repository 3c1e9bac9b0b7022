<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMasterForm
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
        Me.ItemNameTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SalePriceTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.OPBalTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.fsButton1 = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PurchaseUnitsComboBox = New System.Windows.Forms.ComboBox()
        Me.SaleUnitsComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Factor1TextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Factor1ComboBox = New System.Windows.Forms.ComboBox()
        Me.Factor2TextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Factor2ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'ItemNameTextBox
        '
        Me.ItemNameTextBox.Location = New System.Drawing.Point(128, 16)
        Me.ItemNameTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ItemNameTextBox.Name = "ItemNameTextBox"
        Me.ItemNameTextBox.Size = New System.Drawing.Size(230, 22)
        Me.ItemNameTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 19)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(76, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Item Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 87)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Sale Price:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 125)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Opening Balance:"
        '
        'SalePriceTextBox
        '
        Me.SalePriceTextBox.AllowDecimal = False
        Me.SalePriceTextBox.Location = New System.Drawing.Point(128, 84)
        Me.SalePriceTextBox.Name = "SalePriceTextBox"
        Me.SalePriceTextBox.Size = New System.Drawing.Size(136, 22)
        Me.SalePriceTextBox.TabIndex = 5
        '
        'OPBalTextBox
        '
        Me.OPBalTextBox.AllowDecimal = False
        Me.OPBalTextBox.Location = New System.Drawing.Point(128, 122)
        Me.OPBalTextBox.Name = "OPBalTextBox"
        Me.OPBalTextBox.Size = New System.Drawing.Size(136, 22)
        Me.OPBalTextBox.TabIndex = 7
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(279, 290)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 19
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(209, 290)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 18
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(128, 290)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 17
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(20, 330)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 164)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Purchase Units:"
        '
        'PurchaseUnitsComboBox
        '
        Me.PurchaseUnitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PurchaseUnitsComboBox.FormattingEnabled = True
        Me.PurchaseUnitsComboBox.Location = New System.Drawing.Point(128, 161)
        Me.PurchaseUnitsComboBox.Name = "PurchaseUnitsComboBox"
        Me.PurchaseUnitsComboBox.Size = New System.Drawing.Size(136, 24)
        Me.PurchaseUnitsComboBox.TabIndex = 9
        '
        'SaleUnitsComboBox
        '
        Me.SaleUnitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SaleUnitsComboBox.FormattingEnabled = True
        Me.SaleUnitsComboBox.Location = New System.Drawing.Point(128, 203)
        Me.SaleUnitsComboBox.Name = "SaleUnitsComboBox"
        Me.SaleUnitsComboBox.Size = New System.Drawing.Size(136, 24)
        Me.SaleUnitsComboBox.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 206)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Sale Units:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(13, 248)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Convertion Factor:"
        '
        'Factor1TextBox
        '
        Me.Factor1TextBox.AllowDecimal = False
        Me.Factor1TextBox.Location = New System.Drawing.Point(128, 245)
        Me.Factor1TextBox.Name = "Factor1TextBox"
        Me.Factor1TextBox.Size = New System.Drawing.Size(33, 22)
        Me.Factor1TextBox.TabIndex = 13
        '
        'Factor1ComboBox
        '
        Me.Factor1ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Factor1ComboBox.Enabled = False
        Me.Factor1ComboBox.FormattingEnabled = True
        Me.Factor1ComboBox.Location = New System.Drawing.Point(167, 243)
        Me.Factor1ComboBox.Name = "Factor1ComboBox"
        Me.Factor1ComboBox.Size = New System.Drawing.Size(97, 24)
        Me.Factor1ComboBox.TabIndex = 14
        '
        'Factor2TextBox
        '
        Me.Factor2TextBox.AllowDecimal = False
        Me.Factor2TextBox.Location = New System.Drawing.Point(270, 245)
        Me.Factor2TextBox.Name = "Factor2TextBox"
        Me.Factor2TextBox.Size = New System.Drawing.Size(33, 22)
        Me.Factor2TextBox.TabIndex = 15
        '
        'Factor2ComboBox
        '
        Me.Factor2ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Factor2ComboBox.Enabled = False
        Me.Factor2ComboBox.FormattingEnabled = True
        Me.Factor2ComboBox.Location = New System.Drawing.Point(309, 243)
        Me.Factor2ComboBox.Name = "Factor2ComboBox"
        Me.Factor2ComboBox.Size = New System.Drawing.Size(102, 24)
        Me.Factor2ComboBox.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 51)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Group:"
        '
        'GroupComboBox
        '
        Me.GroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Location = New System.Drawing.Point(128, 48)
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(230, 24)
        Me.GroupComboBox.TabIndex = 3
        '
        'ItemMasterForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(429, 364)
        Me.Controls.Add(Me.GroupComboBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Factor2ComboBox)
        Me.Controls.Add(Me.Factor2TextBox)
        Me.Controls.Add(Me.Factor1ComboBox)
        Me.Controls.Add(Me.Factor1TextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SaleUnitsComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PurchaseUnitsComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.OPBalTextBox)
        Me.Controls.Add(Me.SalePriceTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ItemNameTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemMasterForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ItemNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SalePriceTextBox As NumericControl.NumericTextBox
    Friend WithEvents OPBalTextBox As NumericControl.NumericTextBox
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PurchaseUnitsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SaleUnitsComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Factor1TextBox As NumericControl.NumericTextBox
    Friend WithEvents Factor1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Factor2TextBox As NumericControl.NumericTextBox
    Friend WithEvents Factor2ComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
End Class
