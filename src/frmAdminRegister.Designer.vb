<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminRegister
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
        Me.StudentGroupBox = New System.Windows.Forms.GroupBox()
        Me.ParentGroupBox = New System.Windows.Forms.GroupBox()
        Me.PhotoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AdminDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AdmissionForComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.JoinedClassComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ClassComboBox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SectionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RollNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MediumComboBox = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FirstNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MiddleNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LastNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GenderComboBox = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DOBDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.EffectDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ReligionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CasteTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CasteCategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.HostelIdTextBox = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PreSchoolTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.StateTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PhoneTextBox = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.MobileTextBox = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.IdMarks1TextBox = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.IdMarks2TextBox = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.FatNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.FatQualificationTextBox = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.FatOccupationTextBox = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.FatPhoneTextBox = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.FatMobileTextBox = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.FatEmailTextBox = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.FatIncomeTextBox = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.MotNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.MotQualificationTextBox = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.MotOccupationTextBox = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.MotPhoneTextBox = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.MotMobileTextBox = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.MotEmailTextBox = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.MotIncomeTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GuaNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GuaRelationshipTextBox = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GuaQualificationTextBox = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GuaOccupationTextBox = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GuaPhoneTextBox = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GuaMobileTextBox = New System.Windows.Forms.TextBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.PhotoLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.RemovePhotoLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.FindButton = New System.Windows.Forms.Button()
        Me.ModifyButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.StudentGroupBox.SuspendLayout()
        Me.ParentGroupBox.SuspendLayout()
        Me.PhotoGroupBox.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StudentGroupBox
        '
        Me.StudentGroupBox.Controls.Add(Me.Label1)
        Me.StudentGroupBox.Controls.Add(Me.AdminNoTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label2)
        Me.StudentGroupBox.Controls.Add(Me.AdminDateTimePicker)
        Me.StudentGroupBox.Controls.Add(Me.Label3)
        Me.StudentGroupBox.Controls.Add(Me.AcademicYearComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label4)
        Me.StudentGroupBox.Controls.Add(Me.AdmissionForComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label5)
        Me.StudentGroupBox.Controls.Add(Me.JoinedClassComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label6)
        Me.StudentGroupBox.Controls.Add(Me.ClassComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label7)
        Me.StudentGroupBox.Controls.Add(Me.SectionComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label8)
        Me.StudentGroupBox.Controls.Add(Me.GroupComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label9)
        Me.StudentGroupBox.Controls.Add(Me.RollNoTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label10)
        Me.StudentGroupBox.Controls.Add(Me.MediumComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label11)
        Me.StudentGroupBox.Controls.Add(Me.CategoryComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label12)
        Me.StudentGroupBox.Controls.Add(Me.FirstNameTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label13)
        Me.StudentGroupBox.Controls.Add(Me.MiddleNameTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label14)
        Me.StudentGroupBox.Controls.Add(Me.LastNameTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label15)
        Me.StudentGroupBox.Controls.Add(Me.GenderComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label16)
        Me.StudentGroupBox.Controls.Add(Me.DOBDateTimePicker)
        Me.StudentGroupBox.Controls.Add(Me.Label17)
        Me.StudentGroupBox.Controls.Add(Me.EffectDateTimePicker)
        Me.StudentGroupBox.Controls.Add(Me.Label18)
        Me.StudentGroupBox.Controls.Add(Me.ReligionComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label19)
        Me.StudentGroupBox.Controls.Add(Me.CasteTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label20)
        Me.StudentGroupBox.Controls.Add(Me.CasteCategoryComboBox)
        Me.StudentGroupBox.Controls.Add(Me.Label21)
        Me.StudentGroupBox.Controls.Add(Me.HostelIdTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label22)
        Me.StudentGroupBox.Controls.Add(Me.PreSchoolTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label23)
        Me.StudentGroupBox.Controls.Add(Me.AddressTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label24)
        Me.StudentGroupBox.Controls.Add(Me.CityTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label25)
        Me.StudentGroupBox.Controls.Add(Me.StateTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label26)
        Me.StudentGroupBox.Controls.Add(Me.CountryTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label27)
        Me.StudentGroupBox.Controls.Add(Me.PhoneTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label28)
        Me.StudentGroupBox.Controls.Add(Me.MobileTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label29)
        Me.StudentGroupBox.Controls.Add(Me.EmailTextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label30)
        Me.StudentGroupBox.Controls.Add(Me.IdMarks1TextBox)
        Me.StudentGroupBox.Controls.Add(Me.Label31)
        Me.StudentGroupBox.Controls.Add(Me.IdMarks2TextBox)
        Me.StudentGroupBox.Location = New System.Drawing.Point(12, 6)
        Me.StudentGroupBox.Name = "StudentGroupBox"
        Me.StudentGroupBox.Size = New System.Drawing.Size(770, 320)
        Me.StudentGroupBox.TabIndex = 62
        Me.StudentGroupBox.TabStop = False
        Me.StudentGroupBox.Text = "Student Details"
        '
        'ParentGroupBox
        '
        Me.ParentGroupBox.Controls.Add(Me.Label32)
        Me.ParentGroupBox.Controls.Add(Me.Label33)
        Me.ParentGroupBox.Controls.Add(Me.FatNameTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label34)
        Me.ParentGroupBox.Controls.Add(Me.FatQualificationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label35)
        Me.ParentGroupBox.Controls.Add(Me.FatOccupationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label36)
        Me.ParentGroupBox.Controls.Add(Me.FatPhoneTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label37)
        Me.ParentGroupBox.Controls.Add(Me.FatMobileTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label38)
        Me.ParentGroupBox.Controls.Add(Me.FatEmailTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label39)
        Me.ParentGroupBox.Controls.Add(Me.FatIncomeTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label40)
        Me.ParentGroupBox.Controls.Add(Me.Label41)
        Me.ParentGroupBox.Controls.Add(Me.MotNameTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label42)
        Me.ParentGroupBox.Controls.Add(Me.MotQualificationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label43)
        Me.ParentGroupBox.Controls.Add(Me.MotOccupationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label44)
        Me.ParentGroupBox.Controls.Add(Me.MotPhoneTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label45)
        Me.ParentGroupBox.Controls.Add(Me.MotMobileTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label46)
        Me.ParentGroupBox.Controls.Add(Me.MotEmailTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label47)
        Me.ParentGroupBox.Controls.Add(Me.MotIncomeTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label48)
        Me.ParentGroupBox.Controls.Add(Me.Label49)
        Me.ParentGroupBox.Controls.Add(Me.GuaNameTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label50)
        Me.ParentGroupBox.Controls.Add(Me.GuaRelationshipTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label51)
        Me.ParentGroupBox.Controls.Add(Me.GuaQualificationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label52)
        Me.ParentGroupBox.Controls.Add(Me.GuaOccupationTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label53)
        Me.ParentGroupBox.Controls.Add(Me.GuaPhoneTextBox)
        Me.ParentGroupBox.Controls.Add(Me.Label54)
        Me.ParentGroupBox.Controls.Add(Me.GuaMobileTextBox)
        Me.ParentGroupBox.Location = New System.Drawing.Point(12, 332)
        Me.ParentGroupBox.Name = "ParentGroupBox"
        Me.ParentGroupBox.Size = New System.Drawing.Size(770, 250)
        Me.ParentGroupBox.TabIndex = 63
        Me.ParentGroupBox.TabStop = False
        Me.ParentGroupBox.Text = "Parents and Guardian"
        '
        'PhotoGroupBox
        '
        Me.PhotoGroupBox.Controls.Add(Me.picPhoto)
        Me.PhotoGroupBox.Controls.Add(Me.PhotoLinkLabel)
        Me.PhotoGroupBox.Controls.Add(Me.RemovePhotoLinkLabel)
        Me.PhotoGroupBox.Location = New System.Drawing.Point(790, 6)
        Me.PhotoGroupBox.Name = "PhotoGroupBox"
        Me.PhotoGroupBox.Size = New System.Drawing.Size(160, 205)
        Me.PhotoGroupBox.TabIndex = 64
        Me.PhotoGroupBox.TabStop = False
        Me.PhotoGroupBox.Text = "Photo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Admission No"
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 0
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(122, 22)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AdminNoTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Admission Date"
        Me.Label2.Location = New System.Drawing.Point(8, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.TabIndex = 0
        '
        'AdminDateTimePicker
        '
        Me.AdminDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.AdminDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.AdminDateTimePicker.Location = New System.Drawing.Point(122, 48)
        Me.AdminDateTimePicker.Name = "AdminDateTimePicker"
        Me.AdminDateTimePicker.Size = New System.Drawing.Size(134, 22)
        Me.AdminDateTimePicker.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Academic Year"
        Me.Label3.Location = New System.Drawing.Point(8, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.TabIndex = 0
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(122, 74)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(134, 22)
        Me.AcademicYearComboBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Admission For"
        Me.Label4.Location = New System.Drawing.Point(8, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 0
        '
        'AdmissionForComboBox
        '
        Me.AdmissionForComboBox.FormattingEnabled = True
        Me.AdmissionForComboBox.Location = New System.Drawing.Point(122, 100)
        Me.AdmissionForComboBox.Name = "AdmissionForComboBox"
        Me.AdmissionForComboBox.Size = New System.Drawing.Size(134, 22)
        Me.AdmissionForComboBox.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Joined Class"
        Me.Label5.Location = New System.Drawing.Point(8, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 16)
        Me.Label5.TabIndex = 0
        '
        'JoinedClassComboBox
        '
        Me.JoinedClassComboBox.FormattingEnabled = True
        Me.JoinedClassComboBox.Location = New System.Drawing.Point(122, 126)
        Me.JoinedClassComboBox.Name = "JoinedClassComboBox"
        Me.JoinedClassComboBox.Size = New System.Drawing.Size(134, 22)
        Me.JoinedClassComboBox.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Class"
        Me.Label6.Location = New System.Drawing.Point(8, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 0
        '
        'ClassComboBox
        '
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(122, 152)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(134, 22)
        Me.ClassComboBox.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Section"
        Me.Label7.Location = New System.Drawing.Point(8, 181)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 16)
        Me.Label7.TabIndex = 0
        '
        'SectionComboBox
        '
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(122, 178)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(134, 22)
        Me.SectionComboBox.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Group"
        Me.Label8.Location = New System.Drawing.Point(8, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 0
        '
        'GroupComboBox
        '
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Location = New System.Drawing.Point(122, 204)
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(134, 22)
        Me.GroupComboBox.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Roll No"
        Me.Label9.Location = New System.Drawing.Point(8, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 16)
        Me.Label9.TabIndex = 0
        '
        'RollNoTextBox
        '
        Me.RollNoTextBox.Location = New System.Drawing.Point(122, 230)
        Me.RollNoTextBox.Name = "RollNoTextBox"
        Me.RollNoTextBox.Size = New System.Drawing.Size(134, 22)
        Me.RollNoTextBox.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Medium"
        Me.Label10.Location = New System.Drawing.Point(8, 259)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 0
        '
        'MediumComboBox
        '
        Me.MediumComboBox.FormattingEnabled = True
        Me.MediumComboBox.Location = New System.Drawing.Point(122, 256)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(134, 22)
        Me.MediumComboBox.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Category"
        Me.Label11.Location = New System.Drawing.Point(8, 285)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 16)
        Me.Label11.TabIndex = 0
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Items.AddRange(New Object() {"DayScholar", "Residential"})
        Me.CategoryComboBox.Location = New System.Drawing.Point(122, 282)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(134, 22)
        Me.CategoryComboBox.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Text = "First Name"
        Me.Label12.Location = New System.Drawing.Point(258, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 16)
        Me.Label12.TabIndex = 0
        '
        'FirstNameTextBox
        '
        Me.FirstNameTextBox.Location = New System.Drawing.Point(372, 22)
        Me.FirstNameTextBox.Name = "FirstNameTextBox"
        Me.FirstNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FirstNameTextBox.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Middle Name"
        Me.Label13.Location = New System.Drawing.Point(258, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 16)
        Me.Label13.TabIndex = 0
        '
        'MiddleNameTextBox
        '
        Me.MiddleNameTextBox.Location = New System.Drawing.Point(372, 48)
        Me.MiddleNameTextBox.Name = "MiddleNameTextBox"
        Me.MiddleNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MiddleNameTextBox.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Text = "Last Name"
        Me.Label14.Location = New System.Drawing.Point(258, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 16)
        Me.Label14.TabIndex = 0
        '
        'LastNameTextBox
        '
        Me.LastNameTextBox.Location = New System.Drawing.Point(372, 74)
        Me.LastNameTextBox.Name = "LastNameTextBox"
        Me.LastNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.LastNameTextBox.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Text = "Gender"
        Me.Label15.Location = New System.Drawing.Point(258, 103)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 16)
        Me.Label15.TabIndex = 0
        '
        'GenderComboBox
        '
        Me.GenderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderComboBox.FormattingEnabled = True
        Me.GenderComboBox.Items.AddRange(New Object() {"Male", "Female"})
        Me.GenderComboBox.Location = New System.Drawing.Point(372, 100)
        Me.GenderComboBox.Name = "GenderComboBox"
        Me.GenderComboBox.Size = New System.Drawing.Size(134, 22)
        Me.GenderComboBox.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Text = "Date of Birth"
        Me.Label16.Location = New System.Drawing.Point(258, 129)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 16)
        Me.Label16.TabIndex = 0
        '
        'DOBDateTimePicker
        '
        Me.DOBDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.DOBDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DOBDateTimePicker.Location = New System.Drawing.Point(372, 126)
        Me.DOBDateTimePicker.Name = "DOBDateTimePicker"
        Me.DOBDateTimePicker.Size = New System.Drawing.Size(134, 22)
        Me.DOBDateTimePicker.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Text = "Effect Date"
        Me.Label17.Location = New System.Drawing.Point(258, 155)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 16)
        Me.Label17.TabIndex = 0
        '
        'EffectDateTimePicker
        '
        Me.EffectDateTimePicker.CustomFormat = "dd/MM/yyyy"
        Me.EffectDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EffectDateTimePicker.Location = New System.Drawing.Point(372, 152)
        Me.EffectDateTimePicker.Name = "EffectDateTimePicker"
        Me.EffectDateTimePicker.Size = New System.Drawing.Size(134, 22)
        Me.EffectDateTimePicker.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Text = "Religion"
        Me.Label18.Location = New System.Drawing.Point(258, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 16)
        Me.Label18.TabIndex = 0
        '
        'ReligionComboBox
        '
        Me.ReligionComboBox.FormattingEnabled = True
        Me.ReligionComboBox.Location = New System.Drawing.Point(372, 178)
        Me.ReligionComboBox.Name = "ReligionComboBox"
        Me.ReligionComboBox.Size = New System.Drawing.Size(134, 22)
        Me.ReligionComboBox.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Text = "Caste"
        Me.Label19.Location = New System.Drawing.Point(258, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 16)
        Me.Label19.TabIndex = 0
        '
        'CasteTextBox
        '
        Me.CasteTextBox.Location = New System.Drawing.Point(372, 204)
        Me.CasteTextBox.Name = "CasteTextBox"
        Me.CasteTextBox.Size = New System.Drawing.Size(134, 22)
        Me.CasteTextBox.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Text = "Caste Category"
        Me.Label20.Location = New System.Drawing.Point(258, 233)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 16)
        Me.Label20.TabIndex = 0
        '
        'CasteCategoryComboBox
        '
        Me.CasteCategoryComboBox.FormattingEnabled = True
        Me.CasteCategoryComboBox.Location = New System.Drawing.Point(372, 230)
        Me.CasteCategoryComboBox.Name = "CasteCategoryComboBox"
        Me.CasteCategoryComboBox.Size = New System.Drawing.Size(134, 22)
        Me.CasteCategoryComboBox.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Text = "Hostel Id"
        Me.Label21.Location = New System.Drawing.Point(258, 259)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 16)
        Me.Label21.TabIndex = 0
        '
        'HostelIdTextBox
        '
        Me.HostelIdTextBox.Location = New System.Drawing.Point(372, 256)
        Me.HostelIdTextBox.Name = "HostelIdTextBox"
        Me.HostelIdTextBox.Size = New System.Drawing.Size(134, 22)
        Me.HostelIdTextBox.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Text = "Previous School"
        Me.Label22.Location = New System.Drawing.Point(258, 285)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 16)
        Me.Label22.TabIndex = 0
        '
        'PreSchoolTextBox
        '
        Me.PreSchoolTextBox.Location = New System.Drawing.Point(372, 282)
        Me.PreSchoolTextBox.Name = "PreSchoolTextBox"
        Me.PreSchoolTextBox.Size = New System.Drawing.Size(134, 22)
        Me.PreSchoolTextBox.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Text = "Address"
        Me.Label23.Location = New System.Drawing.Point(508, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 16)
        Me.Label23.TabIndex = 0
        '
        'AddressTextBox
        '
        Me.AddressTextBox.Multiline = True
        Me.AddressTextBox.Location = New System.Drawing.Point(622, 22)
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(134, 48)
        Me.AddressTextBox.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Text = "City"
        Me.Label24.Location = New System.Drawing.Point(508, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 16)
        Me.Label24.TabIndex = 0
        '
        'CityTextBox
        '
        Me.CityTextBox.Location = New System.Drawing.Point(622, 74)
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(134, 22)
        Me.CityTextBox.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Text = "State"
        Me.Label25.Location = New System.Drawing.Point(508, 103)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 16)
        Me.Label25.TabIndex = 0
        '
        'StateTextBox
        '
        Me.StateTextBox.Location = New System.Drawing.Point(622, 100)
        Me.StateTextBox.Name = "StateTextBox"
        Me.StateTextBox.Size = New System.Drawing.Size(134, 22)
        Me.StateTextBox.TabIndex = 25
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Text = "Country"
        Me.Label26.Location = New System.Drawing.Point(508, 129)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 16)
        Me.Label26.TabIndex = 0
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Location = New System.Drawing.Point(622, 126)
        Me.CountryTextBox.Name = "CountryTextBox"
        Me.CountryTextBox.Size = New System.Drawing.Size(134, 22)
        Me.CountryTextBox.TabIndex = 26
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Phone"
        Me.Label27.Location = New System.Drawing.Point(508, 155)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 16)
        Me.Label27.TabIndex = 0
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.Location = New System.Drawing.Point(622, 152)
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.Size = New System.Drawing.Size(134, 22)
        Me.PhoneTextBox.TabIndex = 27
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Text = "Mobile"
        Me.Label28.Location = New System.Drawing.Point(508, 181)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 16)
        Me.Label28.TabIndex = 0
        '
        'MobileTextBox
        '
        Me.MobileTextBox.Location = New System.Drawing.Point(622, 178)
        Me.MobileTextBox.Name = "MobileTextBox"
        Me.MobileTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MobileTextBox.TabIndex = 28
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Text = "E-mail"
        Me.Label29.Location = New System.Drawing.Point(508, 207)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 16)
        Me.Label29.TabIndex = 0
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(622, 204)
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EmailTextBox.TabIndex = 29
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Text = "Id Marks 1"
        Me.Label30.Location = New System.Drawing.Point(508, 233)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 16)
        Me.Label30.TabIndex = 0
        '
        'IdMarks1TextBox
        '
        Me.IdMarks1TextBox.Location = New System.Drawing.Point(622, 230)
        Me.IdMarks1TextBox.Name = "IdMarks1TextBox"
        Me.IdMarks1TextBox.Size = New System.Drawing.Size(134, 22)
        Me.IdMarks1TextBox.TabIndex = 30
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Text = "Id Marks 2"
        Me.Label31.Location = New System.Drawing.Point(508, 259)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 16)
        Me.Label31.TabIndex = 0
        '
        'IdMarks2TextBox
        '
        Me.IdMarks2TextBox.Location = New System.Drawing.Point(622, 256)
        Me.IdMarks2TextBox.Name = "IdMarks2TextBox"
        Me.IdMarks2TextBox.Size = New System.Drawing.Size(134, 22)
        Me.IdMarks2TextBox.TabIndex = 31
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Text = "Father"
        Me.Label32.Location = New System.Drawing.Point(8, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 16)
        Me.Label32.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Text = "Name"
        Me.Label33.Location = New System.Drawing.Point(8, 51)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 16)
        Me.Label33.TabIndex = 0
        '
        'FatNameTextBox
        '
        Me.FatNameTextBox.Location = New System.Drawing.Point(122, 48)
        Me.FatNameTextBox.Name = "FatNameTextBox"
        Me.FatNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatNameTextBox.TabIndex = 32
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Text = "Qualification"
        Me.Label34.Location = New System.Drawing.Point(8, 77)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 16)
        Me.Label34.TabIndex = 0
        '
        'FatQualificationTextBox
        '
        Me.FatQualificationTextBox.Location = New System.Drawing.Point(122, 74)
        Me.FatQualificationTextBox.Name = "FatQualificationTextBox"
        Me.FatQualificationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatQualificationTextBox.TabIndex = 33
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Text = "Occupation"
        Me.Label35.Location = New System.Drawing.Point(8, 103)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 16)
        Me.Label35.TabIndex = 0
        '
        'FatOccupationTextBox
        '
        Me.FatOccupationTextBox.Location = New System.Drawing.Point(122, 100)
        Me.FatOccupationTextBox.Name = "FatOccupationTextBox"
        Me.FatOccupationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatOccupationTextBox.TabIndex = 34
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Text = "Phone"
        Me.Label36.Location = New System.Drawing.Point(8, 129)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 16)
        Me.Label36.TabIndex = 0
        '
        'FatPhoneTextBox
        '
        Me.FatPhoneTextBox.Location = New System.Drawing.Point(122, 126)
        Me.FatPhoneTextBox.Name = "FatPhoneTextBox"
        Me.FatPhoneTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatPhoneTextBox.TabIndex = 35
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Text = "Mobile"
        Me.Label37.Location = New System.Drawing.Point(8, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(110, 16)
        Me.Label37.TabIndex = 0
        '
        'FatMobileTextBox
        '
        Me.FatMobileTextBox.Location = New System.Drawing.Point(122, 152)
        Me.FatMobileTextBox.Name = "FatMobileTextBox"
        Me.FatMobileTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatMobileTextBox.TabIndex = 36
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Text = "E-mail"
        Me.Label38.Location = New System.Drawing.Point(8, 181)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 16)
        Me.Label38.TabIndex = 0
        '
        'FatEmailTextBox
        '
        Me.FatEmailTextBox.Location = New System.Drawing.Point(122, 178)
        Me.FatEmailTextBox.Name = "FatEmailTextBox"
        Me.FatEmailTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatEmailTextBox.TabIndex = 37
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Text = "Annual Income"
        Me.Label39.Location = New System.Drawing.Point(8, 207)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 16)
        Me.Label39.TabIndex = 0
        '
        'FatIncomeTextBox
        '
        Me.FatIncomeTextBox.Location = New System.Drawing.Point(122, 204)
        Me.FatIncomeTextBox.Name = "FatIncomeTextBox"
        Me.FatIncomeTextBox.Size = New System.Drawing.Size(134, 22)
        Me.FatIncomeTextBox.TabIndex = 38
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Text = "Mother"
        Me.Label40.Location = New System.Drawing.Point(258, 25)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 16)
        Me.Label40.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Text = "Name"
        Me.Label41.Location = New System.Drawing.Point(258, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 16)
        Me.Label41.TabIndex = 0
        '
        'MotNameTextBox
        '
        Me.MotNameTextBox.Location = New System.Drawing.Point(372, 48)
        Me.MotNameTextBox.Name = "MotNameTextBox"
        Me.MotNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotNameTextBox.TabIndex = 39
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Text = "Qualification"
        Me.Label42.Location = New System.Drawing.Point(258, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 16)
        Me.Label42.TabIndex = 0
        '
        'MotQualificationTextBox
        '
        Me.MotQualificationTextBox.Location = New System.Drawing.Point(372, 74)
        Me.MotQualificationTextBox.Name = "MotQualificationTextBox"
        Me.MotQualificationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotQualificationTextBox.TabIndex = 40
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Text = "Occupation"
        Me.Label43.Location = New System.Drawing.Point(258, 103)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 16)
        Me.Label43.TabIndex = 0
        '
        'MotOccupationTextBox
        '
        Me.MotOccupationTextBox.Location = New System.Drawing.Point(372, 100)
        Me.MotOccupationTextBox.Name = "MotOccupationTextBox"
        Me.MotOccupationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotOccupationTextBox.TabIndex = 41
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Text = "Phone"
        Me.Label44.Location = New System.Drawing.Point(258, 129)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(110, 16)
        Me.Label44.TabIndex = 0
        '
        'MotPhoneTextBox
        '
        Me.MotPhoneTextBox.Location = New System.Drawing.Point(372, 126)
        Me.MotPhoneTextBox.Name = "MotPhoneTextBox"
        Me.MotPhoneTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotPhoneTextBox.TabIndex = 42
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Text = "Mobile"
        Me.Label45.Location = New System.Drawing.Point(258, 155)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 16)
        Me.Label45.TabIndex = 0
        '
        'MotMobileTextBox
        '
        Me.MotMobileTextBox.Location = New System.Drawing.Point(372, 152)
        Me.MotMobileTextBox.Name = "MotMobileTextBox"
        Me.MotMobileTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotMobileTextBox.TabIndex = 43
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Text = "E-mail"
        Me.Label46.Location = New System.Drawing.Point(258, 181)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 16)
        Me.Label46.TabIndex = 0
        '
        'MotEmailTextBox
        '
        Me.MotEmailTextBox.Location = New System.Drawing.Point(372, 178)
        Me.MotEmailTextBox.Name = "MotEmailTextBox"
        Me.MotEmailTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotEmailTextBox.TabIndex = 44
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Text = "Annual Income"
        Me.Label47.Location = New System.Drawing.Point(258, 207)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 16)
        Me.Label47.TabIndex = 0
        '
        'MotIncomeTextBox
        '
        Me.MotIncomeTextBox.Location = New System.Drawing.Point(372, 204)
        Me.MotIncomeTextBox.Name = "MotIncomeTextBox"
        Me.MotIncomeTextBox.Size = New System.Drawing.Size(134, 22)
        Me.MotIncomeTextBox.TabIndex = 45
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Text = "Guardian"
        Me.Label48.Location = New System.Drawing.Point(508, 25)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 16)
        Me.Label48.TabIndex = 0
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Text = "Name"
        Me.Label49.Location = New System.Drawing.Point(508, 51)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(110, 16)
        Me.Label49.TabIndex = 0
        '
        'GuaNameTextBox
        '
        Me.GuaNameTextBox.Location = New System.Drawing.Point(622, 48)
        Me.GuaNameTextBox.Name = "GuaNameTextBox"
        Me.GuaNameTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaNameTextBox.TabIndex = 46
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Text = "Relationship"
        Me.Label50.Location = New System.Drawing.Point(508, 77)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(110, 16)
        Me.Label50.TabIndex = 0
        '
        'GuaRelationshipTextBox
        '
        Me.GuaRelationshipTextBox.Location = New System.Drawing.Point(622, 74)
        Me.GuaRelationshipTextBox.Name = "GuaRelationshipTextBox"
        Me.GuaRelationshipTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaRelationshipTextBox.TabIndex = 47
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Text = "Qualification"
        Me.Label51.Location = New System.Drawing.Point(508, 103)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(110, 16)
        Me.Label51.TabIndex = 0
        '
        'GuaQualificationTextBox
        '
        Me.GuaQualificationTextBox.Location = New System.Drawing.Point(622, 100)
        Me.GuaQualificationTextBox.Name = "GuaQualificationTextBox"
        Me.GuaQualificationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaQualificationTextBox.TabIndex = 48
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Text = "Occupation"
        Me.Label52.Location = New System.Drawing.Point(508, 129)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(110, 16)
        Me.Label52.TabIndex = 0
        '
        'GuaOccupationTextBox
        '
        Me.GuaOccupationTextBox.Location = New System.Drawing.Point(622, 126)
        Me.GuaOccupationTextBox.Name = "GuaOccupationTextBox"
        Me.GuaOccupationTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaOccupationTextBox.TabIndex = 49
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Text = "Phone"
        Me.Label53.Location = New System.Drawing.Point(508, 155)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(110, 16)
        Me.Label53.TabIndex = 0
        '
        'GuaPhoneTextBox
        '
        Me.GuaPhoneTextBox.Location = New System.Drawing.Point(622, 152)
        Me.GuaPhoneTextBox.Name = "GuaPhoneTextBox"
        Me.GuaPhoneTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaPhoneTextBox.TabIndex = 50
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Text = "Mobile"
        Me.Label54.Location = New System.Drawing.Point(508, 181)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(110, 16)
        Me.Label54.TabIndex = 0
        '
        'GuaMobileTextBox
        '
        Me.GuaMobileTextBox.Location = New System.Drawing.Point(622, 178)
        Me.GuaMobileTextBox.Name = "GuaMobileTextBox"
        Me.GuaMobileTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GuaMobileTextBox.TabIndex = 51
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPhoto.TabStop = False
        Me.picPhoto.Location = New System.Drawing.Point(10, 22)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(140, 150)
        Me.picPhoto.TabIndex = 52
        '
        'PhotoLinkLabel
        '
        Me.PhotoLinkLabel.AutoSize = True
        Me.PhotoLinkLabel.Text = "Browse"
        Me.PhotoLinkLabel.Location = New System.Drawing.Point(10, 178)
        Me.PhotoLinkLabel.Name = "PhotoLinkLabel"
        Me.PhotoLinkLabel.Size = New System.Drawing.Size(60, 16)
        Me.PhotoLinkLabel.TabIndex = 53
        '
        'RemovePhotoLinkLabel
        '
        Me.RemovePhotoLinkLabel.AutoSize = True
        Me.RemovePhotoLinkLabel.Text = "Remove"
        Me.RemovePhotoLinkLabel.Location = New System.Drawing.Point(90, 178)
        Me.RemovePhotoLinkLabel.Name = "RemovePhotoLinkLabel"
        Me.RemovePhotoLinkLabel.Size = New System.Drawing.Size(60, 16)
        Me.RemovePhotoLinkLabel.TabIndex = 54
        '
        'SaveButton
        '
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.SaveButton.Location = New System.Drawing.Point(800, 222)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(140, 28)
        Me.SaveButton.TabIndex = 55
        '
        'FindButton
        '
        Me.FindButton.Text = "&Find"
        Me.FindButton.UseVisualStyleBackColor = True
        Me.FindButton.Location = New System.Drawing.Point(800, 256)
        Me.FindButton.Name = "FindButton"
        Me.FindButton.Size = New System.Drawing.Size(140, 28)
        Me.FindButton.TabIndex = 56
        '
        'ModifyButton
        '
        Me.ModifyButton.Text = "&Modify"
        Me.ModifyButton.UseVisualStyleBackColor = True
        Me.ModifyButton.Location = New System.Drawing.Point(800, 290)
        Me.ModifyButton.Name = "ModifyButton"
        Me.ModifyButton.Size = New System.Drawing.Size(140, 28)
        Me.ModifyButton.TabIndex = 57
        '
        'DeleteButton
        '
        Me.DeleteButton.Text = "&Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Location = New System.Drawing.Point(800, 324)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(140, 28)
        Me.DeleteButton.TabIndex = 58
        '
        'ClearButton
        '
        Me.ClearButton.Text = "&Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        Me.ClearButton.Location = New System.Drawing.Point(800, 358)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(140, 28)
        Me.ClearButton.TabIndex = 59
        '
        'CloseButton
        '
        Me.CloseButton.Text = "C&lose"
        Me.CloseButton.UseVisualStyleBackColor = True
        Me.CloseButton.Location = New System.Drawing.Point(800, 392)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(140, 28)
        Me.CloseButton.TabIndex = 60
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.ForeColor = System.Drawing.Color.Red
        Me.MessageLabel.Location = New System.Drawing.Point(12, 590)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 61
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        '
        'frmAdminRegister
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(962, 614)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.ModifyButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.StudentGroupBox)
        Me.Controls.Add(Me.ParentGroupBox)
        Me.Controls.Add(Me.PhotoGroupBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAdminRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admission Register"
        Me.StudentGroupBox.ResumeLayout(False)
        Me.StudentGroupBox.PerformLayout()
        Me.ParentGroupBox.ResumeLayout(False)
        Me.ParentGroupBox.PerformLayout()
        Me.PhotoGroupBox.ResumeLayout(False)
        Me.PhotoGroupBox.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StudentGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ParentGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PhotoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AdminDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AdmissionForComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents JoinedClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RollNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FirstNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MiddleNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LastNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GenderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DOBDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents EffectDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ReligionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CasteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CasteCategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents HostelIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PreSchoolTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents StateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents MobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents IdMarks1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents IdMarks2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents FatNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents FatQualificationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents FatOccupationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents FatPhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents FatMobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents FatEmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents FatIncomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents MotNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents MotQualificationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents MotOccupationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents MotPhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents MotMobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents MotEmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents MotIncomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GuaNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GuaRelationshipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GuaQualificationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents GuaOccupationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GuaPhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents GuaMobileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents RemovePhotoLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents ModifyButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
