Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
''' <summary>
''' Admission register: admits a student with parents and photo, and finds, changes or deletes one
''' by admission number. Opened from frmCC with glbadmin holding the admission number to show.
''' </summary>
Public Class frmAdminRegister
    ''' <summary>
    ''' Database key of the student on screen: 0 while a new admission is entered, set by
    ''' FindButton_Click, and passed on by GetParent and to StudentAdminClass.Delete.
    ''' </summary>
    Dim m_AdminNo As Int32
    ''' <summary>
    ''' Status written with the student: "A" for a new admission, otherwise the value Find loaded,
    ''' so Modify keeps it unchanged.
    ''' </summary>
    Dim m_Status As String

    Private Sub frmAdminRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select ACADEMIC from ACADEMIC", AcademicYearComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", AdmissionForComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", JoinedClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select grp from grp", GroupComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select MEDIUM from MEDIUM", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ' Religions and caste categories are read from their own classes' tables rather than
        ' through Items_Add_Query.
        For Each r As DataRow In ReligionClass.GetReligions().Tables(0).Rows
            ReligionComboBox.Items.Add(r("religion").ToString)
        Next
        For Each r As DataRow In CasteCategoryClass.CategoryGroup().Rows
            CasteCategoryComboBox.Items.Add(r("CasteCategoryName").ToString)
        Next
        ' The form always starts in new-admission state: fields blank, Save on, Modify and Delete
        ' off.
        ClearControls()
        ' glbadmin is emptied once read, so a later opening of the form does not reload the same
        ' student; Find is then called directly to show it.
        If glbadmin <> "" Then
            AdminNoTextBox.Text = glbadmin
            glbadmin = ""
            FindButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub ClearControls()
        ' Only text boxes and combos placed directly in the two group boxes are blanked; the
        ' pickers, the photo and the state flags are reset by the lines below.
        For Each gb As GroupBox In New GroupBox() {StudentGroupBox, ParentGroupBox}
            For Each c As Control In gb.Controls
                If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
            Next
        Next
        AcademicYearComboBox.Text = acadamicyear
        AdminDateTimePicker.Value = Today : DOBDateTimePicker.Value = Today : EffectDateTimePicker.Value = Today
        GenderComboBox.SelectedIndex = -1 : CategoryComboBox.SelectedIndex = -1
        picPhoto.Image = Nothing
        ' Resetting the key to 0 and the status to "A" marks the form as holding a new admission
        ' again.
        m_AdminNo = 0 : m_Status = "A"
        ' Find locks these controls; clearing unlocks them so a new admission can set its number,
        ' class, section and roll number.
        AdminNoTextBox.ReadOnly = False
        ClassComboBox.Enabled = True : SectionComboBox.Enabled = True : RollNoTextBox.Enabled = True
        SaveButton.Enabled = True : ModifyButton.Enabled = False : DeleteButton.Enabled = False
        MessageLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Returns the message of the first failing check in this order, or an empty string when all
    ''' pass.
    ''' </summary>
    Private Function NullCheck() As String
        NullCheck = String.Empty
        If AdminNoTextBox.Text.Trim = String.Empty Then
            NullCheck = "Admission No is required."
        ElseIf FirstNameTextBox.Text.Trim = String.Empty Then
            NullCheck = "Student Name is required."
        ElseIf AcademicYearComboBox.Text.Length < 7 Then
            NullCheck = "Academic Year is required."
        ElseIf GroupComboBox.Text = String.Empty Then
            NullCheck = "Group is required."
        End If
    End Function

    Private Function GetStudent() As StudentAdminClass_Properties
        Dim s As New StudentAdminClass_Properties
        s.admin_no1 = AdminNoTextBox.Text.Trim : s.academicyear = AcademicYearComboBox.Text : s.admindate = AdminDateTimePicker.Value
        s.Admission_For = AdmissionForComboBox.Text : s.joinedclass = JoinedClassComboBox.Text
        s.first_name = FirstNameTextBox.Text : s.middle_name = MiddleNameTextBox.Text : s.last_name = LastNameTextBox.Text
        s.gender = GenderComboBox.Text : s.dob = DOBDateTimePicker.Value : s.effect_date = EffectDateTimePicker.Value
        ' Val reads the leading number of the text and gives 0 for empty or non-numeric text;
        ' "12a" gives 12.
        s.grp = GroupComboBox.Text : s.yea = ClassComboBox.Text : s.sec = SectionComboBox.Text : s.rollNo = Val(RollNoTextBox.Text)
        s.medium = MediumComboBox.Text : s.category = CategoryComboBox.Text
        s.idmarks1 = IdMarks1TextBox.Text : s.idmarks2 = IdMarks2TextBox.Text
        ' The caste category combo fills nationality, and the next line's HostelIdTextBox fills
        ' optional_language; FindButton_Click maps them back the same way.
        s.caste = CasteTextBox.Text : s.religion = ReligionComboBox.Text : s.nationality = CasteCategoryComboBox.Text
        s.optional_language = HostelIdTextBox.Text : s.address = AddressTextBox.Text : s.city = CityTextBox.Text
        s.state = StateTextBox.Text : s.country = CountryTextBox.Text : s.Phone = PhoneTextBox.Text
        s.Mobile = MobileTextBox.Text : s.Email = EmailTextBox.Text : s.pre_school = PreSchoolTextBox.Text
        s.status = m_Status
        'The photo is kept as the serialized image, as for employees and the school logo
        Dim ms As New MemoryStream
        ' Without a photo the stream stays empty, so Photo is a zero-length array and Find skips
        ' deserializing it.
        If Not picPhoto.Image Is Nothing Then
            Dim bf As New BinaryFormatter
            bf.Serialize(ms, picPhoto.Image)
        End If
        s.Photo = ms.ToArray
        Return s
    End Function

    Private Function GetParent() As ParentInfoClass_Properties
        Dim p As New ParentInfoClass_Properties
        ' For a new admission m_AdminNo is still 0 here, so the admission number text is carried
        ' as well.
        p.admin_no = m_AdminNo : p.admin_no1 = AdminNoTextBox.Text.Trim
        p.fat_Name = FatNameTextBox.Text : p.fat_Qualification = FatQualificationTextBox.Text : p.fat_Occupation = FatOccupationTextBox.Text
        p.fat_Phone = FatPhoneTextBox.Text : p.fat_Mobile = FatMobileTextBox.Text : p.fat_Email = FatEmailTextBox.Text : p.fat_AnnualIncome = Val(FatIncomeTextBox.Text)
        p.mot_Name = MotNameTextBox.Text : p.mot_Qualification = MotQualificationTextBox.Text : p.mot_Occupation = MotOccupationTextBox.Text
        p.mot_Phone = MotPhoneTextBox.Text : p.mot_Mobile = MotMobileTextBox.Text : p.mot_Email = MotEmailTextBox.Text : p.mot_AnnualIncome = Val(MotIncomeTextBox.Text)
        p.gua_Name = GuaNameTextBox.Text : p.gua_Relationship = GuaRelationshipTextBox.Text : p.gua_Qualification = GuaQualificationTextBox.Text
        p.gua_Occupation = GuaOccupationTextBox.Text : p.gua_Phone = GuaPhoneTextBox.Text : p.gua_Mobile = GuaMobileTextBox.Text
        Return p
    End Function

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Response As String = NullCheck()
        If Response <> String.Empty Then
            MessageLabel.Text = Response
            Exit Sub
        End If
        ' The duplicate check comes before any write, so a known admission number is refused with
        ' nothing stored.
        If StudentAdminClass.Found_AdminNo(AdminNoTextBox.Text.Trim) Then
            MessageLabel.Text = "Admission No already exists."
            Exit Sub
        End If
        ' Parents are written only after the student insert reports rows; the same Insert_Modify
        ' call serves Save and Modify.
        If StudentAdminClass.Insert(GetStudent()) > 0 Then
            ParentInfoClass.Insert_Modify(GetParent())
            ' ClearControls also blanks the message label, so the success message is set after it.
            ClearControls()
            MessageLabel.Text = "Data Saved"
        End If
    End Sub

    Private Sub FindButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindButton.Click
        Dim s As StudentAdminClass_Properties = StudentAdminClass.GetStudentByAdmNo(AdminNoTextBox.Text.Trim)
        If s Is Nothing Then
            MessageLabel.Text = "Admission No not found."
            Exit Sub
        End If
        ' Clearing first keeps fields the stored student leaves out from holding the previous
        ' student's values; it also resets m_AdminNo, which the next line sets.
        ClearControls()
        m_AdminNo = s.admin_no : m_Status = s.status
        AdminNoTextBox.Text = s.admin_no1 : AcademicYearComboBox.Text = s.academicyear : AdminDateTimePicker.Value = s.admindate
        AdmissionForComboBox.Text = s.Admission_For : JoinedClassComboBox.Text = s.joinedclass
        FirstNameTextBox.Text = s.first_name : MiddleNameTextBox.Text = s.middle_name : LastNameTextBox.Text = s.last_name
        GenderComboBox.Text = s.gender : DOBDateTimePicker.Value = s.dob : EffectDateTimePicker.Value = s.effect_date
        GroupComboBox.Text = s.grp : ClassComboBox.Text = s.yea : SectionComboBox.Text = s.sec
        MediumComboBox.Text = s.medium : CategoryComboBox.Text = s.category
        IdMarks1TextBox.Text = s.idmarks1 : IdMarks2TextBox.Text = s.idmarks2
        CasteTextBox.Text = s.caste : ReligionComboBox.Text = s.religion : CasteCategoryComboBox.Text = s.nationality
        HostelIdTextBox.Text = s.optional_language : AddressTextBox.Text = s.address : CityTextBox.Text = s.city
        StateTextBox.Text = s.state : CountryTextBox.Text = s.country : PhoneTextBox.Text = s.Phone
        MobileTextBox.Text = s.Mobile : EmailTextBox.Text = s.Email : PreSchoolTextBox.Text = s.pre_school
        If Not s.Photo Is Nothing AndAlso s.Photo.Length > 0 Then
            Dim bf As New BinaryFormatter
            ' The binder is consulted for each type the stored bytes name before the image is
            ' rebuilt.
            bf.Binder = New ImageOnlyBinder()
            picPhoto.Image = bf.Deserialize(New MemoryStream(s.Photo, True))
        End If
        ' Parents are found by the admission number text; with no parent row the parent fields
        ' stay blank from ClearControls.
        Dim p As ParentInfoClass_Properties = ParentInfoClass.GetParentByAdmNo(s.admin_no1)
        If Not p Is Nothing Then
            FatNameTextBox.Text = p.fat_Name : FatQualificationTextBox.Text = p.fat_Qualification : FatOccupationTextBox.Text = p.fat_Occupation
            FatPhoneTextBox.Text = p.fat_Phone : FatMobileTextBox.Text = p.fat_Mobile : FatEmailTextBox.Text = p.fat_Email : FatIncomeTextBox.Text = p.fat_AnnualIncome
            MotNameTextBox.Text = p.mot_Name : MotQualificationTextBox.Text = p.mot_Qualification : MotOccupationTextBox.Text = p.mot_Occupation
            MotPhoneTextBox.Text = p.mot_Phone : MotMobileTextBox.Text = p.mot_Mobile : MotEmailTextBox.Text = p.mot_Email : MotIncomeTextBox.Text = p.mot_AnnualIncome
            GuaNameTextBox.Text = p.gua_Name : GuaRelationshipTextBox.Text = p.gua_Relationship : GuaQualificationTextBox.Text = p.gua_Qualification
            GuaOccupationTextBox.Text = p.gua_Occupation : GuaPhoneTextBox.Text = p.gua_Phone : GuaMobileTextBox.Text = p.gua_Mobile
        End If
        'Section and roll number as the class list holds them
        Dim ClassRow() As DataRow = StudentAdminClass.GetStudentsByAcademicYear(s.academicyear, s.yea, "").Select("admin_no1='" & s.admin_no1.Replace("'", "''") & "'")
        ' Both assignments sit on the single-line If, so section and roll number change only when
        ' the student is found in the year's class list; the quote doubling keeps the filter
        ' valid.
        If ClassRow.Length > 0 Then SectionComboBox.Text = ClassRow(0)("sec").ToString : RollNoTextBox.Text = ClassRow(0)("rollNo").ToString
        'The admission number itself is changed in AdminNochangeForm; Modify saves no class, section
        'or roll number: Year End Process and Sections and Roll Numbers change them
        AdminNoTextBox.ReadOnly = True
        ' These stay locked until ClearControls unlocks them.
        ClassComboBox.Enabled = False : SectionComboBox.Enabled = False : RollNoTextBox.Enabled = False
        ' Save is turned off so a found student cannot be inserted a second time; Modify and
        ' Delete act on m_AdminNo.
        SaveButton.Enabled = False : ModifyButton.Enabled = True : DeleteButton.Enabled = True
    End Sub

    Private Sub ModifyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButton.Click
        Dim Response As String = NullCheck()
        If Response <> String.Empty Then
            MessageLabel.Text = Response
            Exit Sub
        End If
        ' Modify runs the same NullCheck as Save but no duplicate check, as the number box is
        ' read-only after Find.
        If StudentAdminClass.Modify(GetStudent()) > 0 Then
            ParentInfoClass.Insert_Modify(GetParent())
            MessageLabel.Text = "Data Modified"
        End If
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If MessageBox.Show("Delete the admission of " & AdminNoTextBox.Text & "?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Both the key and the admission number text go to Delete; on a positive count the
            ' form returns to new-admission state.
            If StudentAdminClass.Delete(m_AdminNo, AdminNoTextBox.Text) > 0 Then
                ClearControls()
                MessageLabel.Text = "Data Deleted"
            End If
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ClearControls()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub PhotoLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PhotoLinkLabel.LinkClicked
        Try
            If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                ' A file that cannot be read as an image raises an exception; the message box
                ' shows it and the current photo stays.
                picPhoto.Image = New Bitmap(OpenFileDialog1.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub RemovePhotoLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RemovePhotoLinkLabel.LinkClicked
        ' The photo is cleared on screen only; a following Modify stores an empty Photo array.
        picPhoto.Image = Nothing
    End Sub
End Class
