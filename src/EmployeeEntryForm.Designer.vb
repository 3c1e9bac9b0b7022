Partial Class EmployeeEntryForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.EmpNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SurNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FatherNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GenderComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DOBDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.AgeTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MaritalStatusComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.QualificationTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DOJDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DesignationTextBox = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BondPeriodTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TrainingPeriodTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ReferredByTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RemarksTextBox = New System.Windows.Forms.TextBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.PhotoLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Pre_DNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Pre_StreetTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Pre_CityTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Pre_StateTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Pre_PinCodeTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Pre_EMailTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pre_PhoneNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Pre_MobileNoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Per_DNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Per_StreetTextBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Per_CityTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Per_StateTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PrevExpDetailsDataGridView = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SchoolName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Designation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Salary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalaryType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.AppointmentSalaryTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.AccountNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PayPerMonthTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CLTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SLTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ELTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BasicTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.HRATextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TATextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.SplPayTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label38 = New System.Windows.Forms.Label()
        Me.AllowenceTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label45 = New System.Windows.Forms.Label()
        Me.EarningsTotalTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ProfTaxTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.IncomeTaxTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ESITextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LICTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ProFundTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label44 = New System.Windows.Forms.Label()
        Me.OtherDedTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label46 = New System.Windows.Forms.Label()
        Me.DeductionsTotalTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.IncrementsDataGridView = New System.Windows.Forms.DataGridView()
        Me.tId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncrementDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrevExpDetailsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IncrementsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 526)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.EmpNoTextBox)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.SurNameTextBox)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.NameTextBox)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.FatherNameTextBox)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.GenderComboBox)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.DOBDateTimePicker)
        Me.TabPage1.Controls.Add(Me.AgeTextBox)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.MaritalStatusComboBox)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.QualificationTextBox)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.DOJDateTimePicker)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.DesignationTextBox)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.BondPeriodTextBox)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TrainingPeriodTextBox)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.ReferredByTextBox)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.RemarksTextBox)
        Me.TabPage1.Controls.Add(Me.picPhoto)
        Me.TabPage1.Controls.Add(Me.PhotoLinkLabel)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(784, 497)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Emp No:"
        '
        'EmpNoTextBox
        '
        Me.EmpNoTextBox.Location = New System.Drawing.Point(150, 20)
        Me.EmpNoTextBox.Name = "EmpNoTextBox"
        Me.EmpNoTextBox.Size = New System.Drawing.Size(200, 22)
        Me.EmpNoTextBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sur Name:"
        '
        'SurNameTextBox
        '
        Me.SurNameTextBox.Location = New System.Drawing.Point(150, 52)
        Me.SurNameTextBox.Name = "SurNameTextBox"
        Me.SurNameTextBox.Size = New System.Drawing.Size(200, 22)
        Me.SurNameTextBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Name:"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(150, 84)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(200, 22)
        Me.NameTextBox.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(15, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Father Name:"
        '
        'FatherNameTextBox
        '
        Me.FatherNameTextBox.Location = New System.Drawing.Point(150, 116)
        Me.FatherNameTextBox.Name = "FatherNameTextBox"
        Me.FatherNameTextBox.Size = New System.Drawing.Size(200, 22)
        Me.FatherNameTextBox.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Gender:"
        '
        'GenderComboBox
        '
        Me.GenderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderComboBox.FormattingEnabled = True
        Me.GenderComboBox.Items.AddRange(New Object() {"Male", "Female"})
        Me.GenderComboBox.Location = New System.Drawing.Point(150, 148)
        Me.GenderComboBox.Name = "GenderComboBox"
        Me.GenderComboBox.Size = New System.Drawing.Size(200, 24)
        Me.GenderComboBox.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Date of Birth / Age:"
        '
        'DOBDateTimePicker
        '
        Me.DOBDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.DOBDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOBDateTimePicker.Location = New System.Drawing.Point(150, 180)
        Me.DOBDateTimePicker.Name = "DOBDateTimePicker"
        Me.DOBDateTimePicker.Size = New System.Drawing.Size(130, 22)
        Me.DOBDateTimePicker.TabIndex = 11
        '
        'AgeTextBox
        '
        Me.AgeTextBox.Location = New System.Drawing.Point(290, 180)
        Me.AgeTextBox.Name = "AgeTextBox"
        Me.AgeTextBox.Size = New System.Drawing.Size(60, 22)
        Me.AgeTextBox.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 215)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Marital Status:"
        '
        'MaritalStatusComboBox
        '
        Me.MaritalStatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MaritalStatusComboBox.FormattingEnabled = True
        Me.MaritalStatusComboBox.Items.AddRange(New Object() {"Married", "Unmarried", "Widowed", "Remarried"})
        Me.MaritalStatusComboBox.Location = New System.Drawing.Point(150, 212)
        Me.MaritalStatusComboBox.Name = "MaritalStatusComboBox"
        Me.MaritalStatusComboBox.Size = New System.Drawing.Size(200, 24)
        Me.MaritalStatusComboBox.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(15, 247)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Qualification:"
        '
        'QualificationTextBox
        '
        Me.QualificationTextBox.Location = New System.Drawing.Point(150, 244)
        Me.QualificationTextBox.Name = "QualificationTextBox"
        Me.QualificationTextBox.Size = New System.Drawing.Size(200, 22)
        Me.QualificationTextBox.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(15, 279)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Date of Joining:"
        '
        'DOJDateTimePicker
        '
        Me.DOJDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.DOJDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOJDateTimePicker.Location = New System.Drawing.Point(150, 276)
        Me.DOJDateTimePicker.Name = "DOJDateTimePicker"
        Me.DOJDateTimePicker.Size = New System.Drawing.Size(130, 22)
        Me.DOJDateTimePicker.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(375, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 16)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Designation:"
        '
        'DesignationTextBox
        '
        Me.DesignationTextBox.Location = New System.Drawing.Point(490, 20)
        Me.DesignationTextBox.Name = "DesignationTextBox"
        Me.DesignationTextBox.Size = New System.Drawing.Size(170, 22)
        Me.DesignationTextBox.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(375, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Bond Period:"
        '
        'BondPeriodTextBox
        '
        Me.BondPeriodTextBox.Location = New System.Drawing.Point(490, 52)
        Me.BondPeriodTextBox.Name = "BondPeriodTextBox"
        Me.BondPeriodTextBox.Size = New System.Drawing.Size(170, 22)
        Me.BondPeriodTextBox.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(375, 87)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(117, 16)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Training Period:"
        '
        'TrainingPeriodTextBox
        '
        Me.TrainingPeriodTextBox.Location = New System.Drawing.Point(490, 84)
        Me.TrainingPeriodTextBox.Name = "TrainingPeriodTextBox"
        Me.TrainingPeriodTextBox.Size = New System.Drawing.Size(170, 22)
        Me.TrainingPeriodTextBox.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(375, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Referred By:"
        '
        'ReferredByTextBox
        '
        Me.ReferredByTextBox.Location = New System.Drawing.Point(490, 116)
        Me.ReferredByTextBox.Name = "ReferredByTextBox"
        Me.ReferredByTextBox.Size = New System.Drawing.Size(170, 22)
        Me.ReferredByTextBox.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(375, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Remarks:"
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Location = New System.Drawing.Point(490, 148)
        Me.RemarksTextBox.Multiline = True
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RemarksTextBox.Size = New System.Drawing.Size(170, 110)
        Me.RemarksTextBox.TabIndex = 28
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto.Location = New System.Drawing.Point(675, 20)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(100, 120)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPhoto.TabIndex = 29
        Me.picPhoto.TabStop = False
        '
        'PhotoLinkLabel
        '
        Me.PhotoLinkLabel.AutoSize = True
        Me.PhotoLinkLabel.Location = New System.Drawing.Point(675, 145)
        Me.PhotoLinkLabel.Name = "PhotoLinkLabel"
        Me.PhotoLinkLabel.Size = New System.Drawing.Size(82, 16)
        Me.PhotoLinkLabel.TabIndex = 30
        Me.PhotoLinkLabel.Text = "Browse Photo"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(675, 167)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 16)
        Me.LinkLabel1.TabIndex = 31
        Me.LinkLabel1.Text = "Remove Photo"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(784, 497)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Address and Experience"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Pre_DNoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Pre_StreetTextBox)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Pre_CityTextBox)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Pre_StateTextBox)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Pre_PinCodeTextBox)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Pre_EMailTextBox)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Pre_PhoneNoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Pre_MobileNoTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 255)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Present Address"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(10, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "D.No:"
        '
        'Pre_DNoTextBox
        '
        Me.Pre_DNoTextBox.Location = New System.Drawing.Point(115, 22)
        Me.Pre_DNoTextBox.Name = "Pre_DNoTextBox"
        Me.Pre_DNoTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_DNoTextBox.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(10, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 16)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Street:"
        '
        'Pre_StreetTextBox
        '
        Me.Pre_StreetTextBox.Location = New System.Drawing.Point(115, 50)
        Me.Pre_StreetTextBox.Name = "Pre_StreetTextBox"
        Me.Pre_StreetTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_StreetTextBox.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(10, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 16)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "City:"
        '
        'Pre_CityTextBox
        '
        Me.Pre_CityTextBox.Location = New System.Drawing.Point(115, 78)
        Me.Pre_CityTextBox.Name = "Pre_CityTextBox"
        Me.Pre_CityTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_CityTextBox.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(10, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 16)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "State:"
        '
        'Pre_StateTextBox
        '
        Me.Pre_StateTextBox.Location = New System.Drawing.Point(115, 106)
        Me.Pre_StateTextBox.Name = "Pre_StateTextBox"
        Me.Pre_StateTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_StateTextBox.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(10, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 16)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Pin Code:"
        '
        'Pre_PinCodeTextBox
        '
        Me.Pre_PinCodeTextBox.Location = New System.Drawing.Point(115, 134)
        Me.Pre_PinCodeTextBox.Name = "Pre_PinCodeTextBox"
        Me.Pre_PinCodeTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_PinCodeTextBox.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 165)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 16)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "E-Mail:"
        '
        'Pre_EMailTextBox
        '
        Me.Pre_EMailTextBox.Location = New System.Drawing.Point(115, 162)
        Me.Pre_EMailTextBox.Name = "Pre_EMailTextBox"
        Me.Pre_EMailTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_EMailTextBox.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(10, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 16)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Phone No:"
        '
        'Pre_PhoneNoTextBox
        '
        Me.Pre_PhoneNoTextBox.Location = New System.Drawing.Point(115, 190)
        Me.Pre_PhoneNoTextBox.Name = "Pre_PhoneNoTextBox"
        Me.Pre_PhoneNoTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_PhoneNoTextBox.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(10, 221)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 16)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Mobile No:"
        '
        'Pre_MobileNoTextBox
        '
        Me.Pre_MobileNoTextBox.Location = New System.Drawing.Point(115, 218)
        Me.Pre_MobileNoTextBox.Name = "Pre_MobileNoTextBox"
        Me.Pre_MobileNoTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Pre_MobileNoTextBox.TabIndex = 15
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Per_DNoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Per_StreetTextBox)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Per_CityTextBox)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Per_StateTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(396, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 140)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Permanent Address"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(10, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "D.No:"
        '
        'Per_DNoTextBox
        '
        Me.Per_DNoTextBox.Location = New System.Drawing.Point(115, 22)
        Me.Per_DNoTextBox.Name = "Per_DNoTextBox"
        Me.Per_DNoTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Per_DNoTextBox.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(10, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 16)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Street:"
        '
        'Per_StreetTextBox
        '
        Me.Per_StreetTextBox.Location = New System.Drawing.Point(115, 50)
        Me.Per_StreetTextBox.Name = "Per_StreetTextBox"
        Me.Per_StreetTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Per_StreetTextBox.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(10, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 16)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "City:"
        '
        'Per_CityTextBox
        '
        Me.Per_CityTextBox.Location = New System.Drawing.Point(115, 78)
        Me.Per_CityTextBox.Name = "Per_CityTextBox"
        Me.Per_CityTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Per_CityTextBox.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(10, 109)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 16)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "State:"
        '
        'Per_StateTextBox
        '
        Me.Per_StateTextBox.Location = New System.Drawing.Point(115, 106)
        Me.Per_StateTextBox.Name = "Per_StateTextBox"
        Me.Per_StateTextBox.Size = New System.Drawing.Size(250, 22)
        Me.Per_StateTextBox.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PrevExpDetailsDataGridView)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 268)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(768, 222)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Previous Experience"
        '
        'PrevExpDetailsDataGridView
        '
        Me.PrevExpDetailsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrevExpDetailsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.FromDate, Me.ToDate, Me.SchoolName, Me.Designation, Me.Salary, Me.SalaryType})
        Me.PrevExpDetailsDataGridView.Location = New System.Drawing.Point(10, 22)
        Me.PrevExpDetailsDataGridView.Name = "PrevExpDetailsDataGridView"
        Me.PrevExpDetailsDataGridView.Size = New System.Drawing.Size(748, 190)
        Me.PrevExpDetailsDataGridView.TabIndex = 0
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'FromDate
        '
        Me.FromDate.DataPropertyName = "FromDate"
        Me.FromDate.HeaderText = "From Date"
        Me.FromDate.Name = "FromDate"
        Me.FromDate.Width = 90
        '
        'ToDate
        '
        Me.ToDate.DataPropertyName = "ToDate"
        Me.ToDate.HeaderText = "To Date"
        Me.ToDate.Name = "ToDate"
        Me.ToDate.Width = 90
        '
        'SchoolName
        '
        Me.SchoolName.DataPropertyName = "SchoolName"
        Me.SchoolName.HeaderText = "School Name"
        Me.SchoolName.Name = "SchoolName"
        Me.SchoolName.Width = 200
        '
        'Designation
        '
        Me.Designation.DataPropertyName = "Designation"
        Me.Designation.HeaderText = "Designation"
        Me.Designation.Name = "Designation"
        Me.Designation.Width = 130
        '
        'Salary
        '
        Me.Salary.DataPropertyName = "Salary"
        Me.Salary.HeaderText = "Salary"
        Me.Salary.Name = "Salary"
        Me.Salary.Width = 80
        '
        'SalaryType
        '
        Me.SalaryType.DataPropertyName = "SalaryType"
        Me.SalaryType.HeaderText = "Salary Type"
        Me.SalaryType.Items.AddRange(New Object() {"Per Month", "Per Year"})
        Me.SalaryType.Name = "SalaryType"
        Me.SalaryType.Width = 110
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(784, 497)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Salary Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.AppointmentSalaryTextBox)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.TypeComboBox)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.AccountNoTextBox)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.PayPerMonthTextBox)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(380, 135)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Salary"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(10, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(138, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Appointment Salary:"
        '
        'AppointmentSalaryTextBox
        '
        Me.AppointmentSalaryTextBox.AllowDecimal = True
        Me.AppointmentSalaryTextBox.Location = New System.Drawing.Point(150, 20)
        Me.AppointmentSalaryTextBox.Name = "AppointmentSalaryTextBox"
        Me.AppointmentSalaryTextBox.Size = New System.Drawing.Size(210, 22)
        Me.AppointmentSalaryTextBox.TabIndex = 1
        Me.AppointmentSalaryTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(10, 51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(38, 16)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Type:"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"High School", "Primary School", "Kinder Garden"})
        Me.TypeComboBox.Location = New System.Drawing.Point(150, 48)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(210, 24)
        Me.TypeComboBox.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(10, 79)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 16)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Account No:"
        '
        'AccountNoTextBox
        '
        Me.AccountNoTextBox.Location = New System.Drawing.Point(150, 76)
        Me.AccountNoTextBox.Name = "AccountNoTextBox"
        Me.AccountNoTextBox.Size = New System.Drawing.Size(210, 22)
        Me.AccountNoTextBox.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(10, 107)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(102, 16)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Pay Per Month:"
        '
        'PayPerMonthTextBox
        '
        Me.PayPerMonthTextBox.AllowDecimal = True
        Me.PayPerMonthTextBox.Location = New System.Drawing.Point(150, 104)
        Me.PayPerMonthTextBox.Name = "PayPerMonthTextBox"
        Me.PayPerMonthTextBox.ReadOnly = True
        Me.PayPerMonthTextBox.Size = New System.Drawing.Size(210, 22)
        Me.PayPerMonthTextBox.TabIndex = 7
        Me.PayPerMonthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.CLTextBox)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.SLTextBox)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.ELTextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(396, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(380, 135)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Leaves"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(10, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(131, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Casual Leave (CL):"
        '
        'CLTextBox
        '
        Me.CLTextBox.AllowDecimal = False
        Me.CLTextBox.Location = New System.Drawing.Point(150, 20)
        Me.CLTextBox.Name = "CLTextBox"
        Me.CLTextBox.Size = New System.Drawing.Size(80, 22)
        Me.CLTextBox.TabIndex = 1
        Me.CLTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(10, 51)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(117, 16)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Sick Leave (SL):"
        '
        'SLTextBox
        '
        Me.SLTextBox.AllowDecimal = False
        Me.SLTextBox.Location = New System.Drawing.Point(150, 48)
        Me.SLTextBox.Name = "SLTextBox"
        Me.SLTextBox.Size = New System.Drawing.Size(80, 22)
        Me.SLTextBox.TabIndex = 3
        Me.SLTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(10, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(131, 16)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Earned Leave (EL):"
        '
        'ELTextBox
        '
        Me.ELTextBox.AllowDecimal = False
        Me.ELTextBox.Location = New System.Drawing.Point(150, 76)
        Me.ELTextBox.Name = "ELTextBox"
        Me.ELTextBox.Size = New System.Drawing.Size(80, 22)
        Me.ELTextBox.TabIndex = 5
        Me.ELTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.BasicTextBox)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.HRATextBox)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.TATextBox)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.SplPayTextBox)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.AllowenceTextBox)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.EarningsTotalTextBox)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 146)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(380, 195)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Earnings"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(10, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Basic:"
        '
        'BasicTextBox
        '
        Me.BasicTextBox.AllowDecimal = True
        Me.BasicTextBox.Location = New System.Drawing.Point(150, 20)
        Me.BasicTextBox.Name = "BasicTextBox"
        Me.BasicTextBox.Size = New System.Drawing.Size(120, 22)
        Me.BasicTextBox.TabIndex = 1
        Me.BasicTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(10, 51)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(30, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "HRA:"
        '
        'HRATextBox
        '
        Me.HRATextBox.AllowDecimal = True
        Me.HRATextBox.Location = New System.Drawing.Point(150, 48)
        Me.HRATextBox.Name = "HRATextBox"
        Me.HRATextBox.Size = New System.Drawing.Size(120, 22)
        Me.HRATextBox.TabIndex = 3
        Me.HRATextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(10, 79)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 16)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "TA:"
        '
        'TATextBox
        '
        Me.TATextBox.AllowDecimal = True
        Me.TATextBox.Location = New System.Drawing.Point(150, 76)
        Me.TATextBox.Name = "TATextBox"
        Me.TATextBox.Size = New System.Drawing.Size(120, 22)
        Me.TATextBox.TabIndex = 5
        Me.TATextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(10, 107)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 16)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Special Pay:"
        '
        'SplPayTextBox
        '
        Me.SplPayTextBox.AllowDecimal = True
        Me.SplPayTextBox.Location = New System.Drawing.Point(150, 104)
        Me.SplPayTextBox.Name = "SplPayTextBox"
        Me.SplPayTextBox.Size = New System.Drawing.Size(120, 22)
        Me.SplPayTextBox.TabIndex = 7
        Me.SplPayTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(10, 135)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(74, 16)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Allowance:"
        '
        'AllowenceTextBox
        '
        Me.AllowenceTextBox.AllowDecimal = True
        Me.AllowenceTextBox.Location = New System.Drawing.Point(150, 132)
        Me.AllowenceTextBox.Name = "AllowenceTextBox"
        Me.AllowenceTextBox.Size = New System.Drawing.Size(120, 22)
        Me.AllowenceTextBox.TabIndex = 9
        Me.AllowenceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(10, 163)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 16)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "Total Earnings:"
        '
        'EarningsTotalTextBox
        '
        Me.EarningsTotalTextBox.AllowDecimal = True
        Me.EarningsTotalTextBox.Location = New System.Drawing.Point(150, 160)
        Me.EarningsTotalTextBox.Name = "EarningsTotalTextBox"
        Me.EarningsTotalTextBox.ReadOnly = True
        Me.EarningsTotalTextBox.Size = New System.Drawing.Size(120, 22)
        Me.EarningsTotalTextBox.TabIndex = 11
        Me.EarningsTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.ProfTaxTextBox)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.IncomeTaxTextBox)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.ESITextBox)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.LICTextBox)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.ProFundTextBox)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.OtherDedTextBox)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.DeductionsTotalTextBox)
        Me.GroupBox7.Location = New System.Drawing.Point(396, 146)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(380, 222)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Deductions"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(10, 23)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(124, 16)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Professional Tax:"
        '
        'ProfTaxTextBox
        '
        Me.ProfTaxTextBox.AllowDecimal = True
        Me.ProfTaxTextBox.Location = New System.Drawing.Point(150, 20)
        Me.ProfTaxTextBox.Name = "ProfTaxTextBox"
        Me.ProfTaxTextBox.Size = New System.Drawing.Size(120, 22)
        Me.ProfTaxTextBox.TabIndex = 1
        Me.ProfTaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(10, 51)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Income Tax:"
        '
        'IncomeTaxTextBox
        '
        Me.IncomeTaxTextBox.AllowDecimal = True
        Me.IncomeTaxTextBox.Location = New System.Drawing.Point(150, 48)
        Me.IncomeTaxTextBox.Name = "IncomeTaxTextBox"
        Me.IncomeTaxTextBox.Size = New System.Drawing.Size(120, 22)
        Me.IncomeTaxTextBox.TabIndex = 3
        Me.IncomeTaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(10, 79)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(30, 16)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "ESI:"
        '
        'ESITextBox
        '
        Me.ESITextBox.AllowDecimal = True
        Me.ESITextBox.Location = New System.Drawing.Point(150, 76)
        Me.ESITextBox.Name = "ESITextBox"
        Me.ESITextBox.Size = New System.Drawing.Size(120, 22)
        Me.ESITextBox.TabIndex = 5
        Me.ESITextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(10, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 16)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "LIC:"
        '
        'LICTextBox
        '
        Me.LICTextBox.AllowDecimal = True
        Me.LICTextBox.Location = New System.Drawing.Point(150, 104)
        Me.LICTextBox.Name = "LICTextBox"
        Me.LICTextBox.Size = New System.Drawing.Size(120, 22)
        Me.LICTextBox.TabIndex = 7
        Me.LICTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(10, 135)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 16)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "Provident Fund:"
        '
        'ProFundTextBox
        '
        Me.ProFundTextBox.AllowDecimal = True
        Me.ProFundTextBox.Location = New System.Drawing.Point(150, 132)
        Me.ProFundTextBox.Name = "ProFundTextBox"
        Me.ProFundTextBox.Size = New System.Drawing.Size(120, 22)
        Me.ProFundTextBox.TabIndex = 9
        Me.ProFundTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(10, 163)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(124, 16)
        Me.Label44.TabIndex = 10
        Me.Label44.Text = "Other Deductions:"
        '
        'OtherDedTextBox
        '
        Me.OtherDedTextBox.AllowDecimal = True
        Me.OtherDedTextBox.Location = New System.Drawing.Point(150, 160)
        Me.OtherDedTextBox.Name = "OtherDedTextBox"
        Me.OtherDedTextBox.Size = New System.Drawing.Size(120, 22)
        Me.OtherDedTextBox.TabIndex = 11
        Me.OtherDedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(10, 191)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(124, 16)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "Total Deductions:"
        '
        'DeductionsTotalTextBox
        '
        Me.DeductionsTotalTextBox.AllowDecimal = True
        Me.DeductionsTotalTextBox.Location = New System.Drawing.Point(150, 188)
        Me.DeductionsTotalTextBox.Name = "DeductionsTotalTextBox"
        Me.DeductionsTotalTextBox.ReadOnly = True
        Me.DeductionsTotalTextBox.Size = New System.Drawing.Size(120, 22)
        Me.DeductionsTotalTextBox.TabIndex = 13
        Me.DeductionsTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.IncrementsDataGridView)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 346)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(380, 144)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Increments"
        '
        'IncrementsDataGridView
        '
        Me.IncrementsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.IncrementsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tId, Me.IncrementDate, Me.Amount})
        Me.IncrementsDataGridView.Location = New System.Drawing.Point(10, 20)
        Me.IncrementsDataGridView.Name = "IncrementsDataGridView"
        Me.IncrementsDataGridView.Size = New System.Drawing.Size(360, 116)
        Me.IncrementsDataGridView.TabIndex = 0
        '
        'tId
        '
        Me.tId.DataPropertyName = "Id"
        Me.tId.HeaderText = "Id"
        Me.tId.Name = "tId"
        Me.tId.Visible = False
        '
        'IncrementDate
        '
        Me.IncrementDate.DataPropertyName = "IncDate"
        Me.IncrementDate.HeaderText = "Increment Date"
        Me.IncrementDate.Name = "IncrementDate"
        Me.IncrementDate.Width = 120
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "IncAmount"
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.Width = 100
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(518, 548)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 28)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(614, 548)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(90, 28)
        Me.ClearButton.TabIndex = 2
        Me.ClearButton.Text = "&Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(710, 548)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(90, 28)
        Me.SearchButton.TabIndex = 3
        Me.SearchButton.Text = "S&earch"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.ForeColor = System.Drawing.Color.Red
        Me.MessageLabel.Location = New System.Drawing.Point(16, 554)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 4
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        '
        'EmployeeEntryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(816, 588)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EmployeeEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Entry"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrevExpDetailsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IncrementsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents EmpNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SurNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GenderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AgeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DOBDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DOJDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MaritalStatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ReferredByTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FatherNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents QualificationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PhotoLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Pre_DNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Pre_MobileNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Pre_PhoneNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Pre_EMailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Pre_PinCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Pre_StateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Pre_CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Pre_StreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Per_StateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Per_CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Per_StreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Per_DNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TrainingPeriodTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BondPeriodTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DesignationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PrevExpDetailsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SchoolName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Designation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Salary As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalaryType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AppointmentSalaryTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AccountNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
End Class
