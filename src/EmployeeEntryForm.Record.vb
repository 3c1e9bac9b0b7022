Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Partial Public Class EmployeeEntryForm
    Inherits System.Windows.Forms.Form

#Region " Save Button Code "

    ''' <summary>
    ''' Validates first: NullCheck returns an error message, and any non-empty message is shown and
    ''' stops the save. It then copies every control into an EmployeeClass_Properties object and
    ''' stamps the typed employee id onto the experience and increment rows. The button caption
    ''' decides the call: "&amp;Save" inserts, and any other caption, "&amp;Modify" as set by
    ''' FillSingleRecord, modifies. Both calls pass the same two tables.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim ErrorString As String
        ErrorString = NullCheck()
        If ErrorString <> String.Empty Then
            MessageLabel.Text = ErrorString
            Exit Sub
        End If
        'Here we are Serializing the Image 
        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter
        ' With no picture nothing is written to the stream, so ReferenceImage below becomes a
        ' zero-length array. FillSingleRecord skips any photo whose length is 0, so a record saved
        ' this way loads with an empty picture box.
        If picPhoto.Image Is Nothing Then
        Else
            bf.Serialize(ms, picPhoto.Image)
        End If
        ' ToArray returns the whole serialized image whatever the stream position, and this array
        ' is what is stored as Photo.
        Dim ReferenceImage() As Byte = ms.ToArray
        'End of BLOB Field

        Dim Obj_Emp As New EmployeeClass_Properties

        Obj_Emp.EmpId = EmpNoTextBox.Text
        Obj_Emp.SurName = SurNameTextBox.Text
        Obj_Emp.FirstName = NameTextBox.Text
        ' Stores only the first character of the chosen item's text. FillSingleRecord maps "M"
        ' back to index 0 and anything else to index 1, so the items' first letters must keep
        ' matching that mapping.
        Obj_Emp.Gender = GenderComboBox.Text.Substring(0, 1)
        Obj_Emp.DOJ = DOJDateTimePicker.Value.Date
        Obj_Emp.DOB = DOBDateTimePicker.Value.Date
        ' Integer.Parse throws on blank or non-numeric text, so the age must be a plain whole
        ' number by this point.
        Obj_Emp.Age = Integer.Parse(AgeTextBox.Text)
        ' Index 0 to 3 is stored as "M", "U", "W" or "R", and FillSingleRecord maps these letters
        ' back to the same indexes. With no selection (index -1) MaritalStatus is left unset.
        If MaritalStatusComboBox.SelectedIndex = 0 Then
            Obj_Emp.MaritalStatus = "M"
        ElseIf MaritalStatusComboBox.SelectedIndex = 1 Then
            Obj_Emp.MaritalStatus = "U"
        ElseIf MaritalStatusComboBox.SelectedIndex = 2 Then
            Obj_Emp.MaritalStatus = "W"
        ElseIf MaritalStatusComboBox.SelectedIndex = 3 Then
            Obj_Emp.MaritalStatus = "R"
        End If
        Obj_Emp.Qualification = QualificationTextBox.Text
        Obj_Emp.FatherName = FatherNameTextBox.Text
        Obj_Emp.ReferredBy = ReferredByTextBox.Text
        Obj_Emp.Designation = DesignationTextBox.Text
        Obj_Emp.BondPeriod = BondPeriodTextBox.Text
        Obj_Emp.TrainingPeriod = TrainingPeriodTextBox.Text
        Obj_Emp.Remarks = RemarksTextBox.Text

        Obj_Emp.Pre_DrNo = Pre_DNoTextBox.Text
        Obj_Emp.Pre_Street = Pre_StreetTextBox.Text
        Obj_Emp.Pre_City = Pre_CityTextBox.Text
        Obj_Emp.Pre_State = Pre_StateTextBox.Text
        Obj_Emp.Pre_PinCode = Pre_PinCodeTextBox.Text
        Obj_Emp.Pre_Email = Pre_EMailTextBox.Text
        Obj_Emp.Pre_PhoneNo = Pre_PhoneNoTextBox.Text
        Obj_Emp.Pre_MobileNo = Pre_MobileNoTextBox.Text

        Obj_Emp.Per_DrNo = Per_DNoTextBox.Text
        Obj_Emp.Per_Street = Per_StreetTextBox.Text
        Obj_Emp.Per_City = Per_CityTextBox.Text
        Obj_Emp.Per_State = Per_StateTextBox.Text
        Obj_Emp.Photo = ReferenceImage
        ' This pattern repeats for every pay, deduction and leave box below: blank text stores 0,
        ' and otherwise the text is handed to the property and converted implicitly. Non-numeric
        ' text therefore fails here rather than being saved.
        If AppointmentSalaryTextBox.Text = String.Empty Then
            Obj_Emp.AppointmentSalary = 0
        Else
            Obj_Emp.AppointmentSalary = AppointmentSalaryTextBox.Text
        End If

        If PayPerMonthTextBox.Text = String.Empty Then
            Obj_Emp.PayPerMonth = 0
        Else
            Obj_Emp.PayPerMonth = PayPerMonthTextBox.Text
        End If
        Obj_Emp.AccountNo = AccountNoTextBox.Text
        ' Like Gender, only the first letter of the type is kept. FillSingleRecord maps "H", "P"
        ' and "K" back to indexes 0, 1 and 2.
        Obj_Emp.Type = TypeComboBox.Text.Substring(0, 1)
        If BasicTextBox.Text = String.Empty Then
            Obj_Emp.Basic = 0
        Else
            Obj_Emp.Basic = BasicTextBox.Text
        End If
        If HRATextBox.Text = String.Empty Then
            Obj_Emp.Hra = 0
        Else
            Obj_Emp.Hra = HRATextBox.Text
        End If
        If TATextBox.Text = String.Empty Then
            Obj_Emp.TA = 0
        Else
            Obj_Emp.TA = TATextBox.Text
        End If
        If SplPayTextBox.Text = String.Empty Then
            Obj_Emp.SplPay = 0
        Else
            Obj_Emp.SplPay = SplPayTextBox.Text
        End If
        If AllowenceTextBox.Text = String.Empty Then
            Obj_Emp.Allowence = 0
        Else
            Obj_Emp.Allowence = AllowenceTextBox.Text
        End If
        If ProfTaxTextBox.Text = String.Empty Then
            Obj_Emp.ProfTax = 0
        Else
            Obj_Emp.ProfTax = ProfTaxTextBox.Text
        End If
        If IncomeTaxTextBox.Text = String.Empty Then
            Obj_Emp.IncomeTax = 0
        Else
            Obj_Emp.IncomeTax = IncomeTaxTextBox.Text
        End If
        If ESITextBox.Text = String.Empty Then
            Obj_Emp.ESI = 0
        Else
            Obj_Emp.ESI = ESITextBox.Text
        End If
        If LICTextBox.Text = String.Empty Then
            Obj_Emp.LIC = 0
        Else
            Obj_Emp.LIC = LICTextBox.Text
        End If
        If ProFundTextBox.Text = String.Empty Then
            Obj_Emp.ProvFund = 0
        Else
            Obj_Emp.ProvFund = ProFundTextBox.Text
        End If
        If OtherDedTextBox.Text = String.Empty Then
            Obj_Emp.OtherDeduction = 0
        Else
            Obj_Emp.OtherDeduction = OtherDedTextBox.Text
        End If
        If CLTextBox.Text = String.Empty Then
            Obj_Emp.CL = 0
        Else
            Obj_Emp.CL = CLTextBox.Text
        End If
        If SLTextBox.Text = String.Empty Then
            Obj_Emp.SL = 0
        Else
            Obj_Emp.SL = SLTextBox.Text
        End If
        If ELTextBox.Text = String.Empty Then
            Obj_Emp.EL = 0
        Else
            Obj_Emp.EL = ELTextBox.Text
        End If

        ' Every insert or modify from this form writes status "A", whatever the record held
        ' before.
        Obj_Emp.Status = "A"

        'To copy EmpId into the Datatable for Experience
        If ExperiencesData.Rows.Count > 0 Then
            For Each row As DataRow In ExperiencesData.Rows
                row("EmpId") = EmpNoTextBox.Text
            Next
        End If
        'To copy EmpId into the Datatable for Increments
        If IncrementsData.Rows.Count > 0 Then
            For Each row As DataRow In IncrementsData.Rows
                row("EmpId") = EmpNoTextBox.Text
            Next
        End If

        ' A result above 0 counts as success and resets the form. On insert any other result is
        ' reported as a duplicate id, and on modify as invalid information.
        If SaveButton.Text = "&Save" Then
            Dim Result As Integer
            Result = EmployeeClass.Insert(Obj_Emp, ExperiencesData, IncrementsData)
            If Result > 0 Then
                MessageLabel.Text = "Employee Information Saved"
                RefreshControls()
            Else
                MessageLabel.Text = "Employee Id already exists"
            End If
        Else
            Dim Result2 As Integer
            Result2 = EmployeeClass.Modify(Obj_Emp, ExperiencesData, IncrementsData)
            If Result2 > 0 Then
                MessageLabel.Text = "Employee Information Modified"
                RefreshControls()
            Else
                MessageLabel.Text = "Invalid Employee Information"
            End If
        End If

    End Sub

#End Region

#Region " RefreshControls "

    ''' <summary>
    ''' Returns the form to new-entry mode: controls are cleared, fresh tables are bound, and all
    ''' three button captions go back to their defaults. Save, Delete and Search read these captions
    ''' to choose their action, so the captions must be reset here.
    ''' </summary>
    Private Sub RefreshControls() 'Clears Controls and sets the form to default state
        ControlsClass.ClearControls(Me)
        picPhoto.Image = Nothing
        ' ClearControls unbinds both grids; the next employee starts with empty tables, not the saved rows.
        ExperiencesData = EmployeeClass.GetDummyExperiences
        PrevExpDetailsDataGridView.DataSource = ExperiencesData
        IncrementsData = EmployeeClass.GetDummyIncrements
        IncrementsDataGridView.DataSource = IncrementsData
        MessageLabel.Text = ""
        SaveButton.Text = "&Save"
        ClearButton.Text = "&Clear"
        SearchButton.Text = "S&earch"
        EmpNoTextBox.Enabled = True
        TabControl1.SelectedIndex = 0
        ' A user without entry permission loses the Save button after each reset. FillSingleRecord
        ' can show it again, as "&Modify", when edit permission is "Yes".
        If P_PayrollEntry <> "Yes" Then
            SaveButton.Visible = False
        End If

    End Sub

#End Region

#Region " Clear Button Code "


    ''' <summary>
    ''' The same button clears in "&amp;Clear" mode and deletes in "&amp;Delete" mode.
    ''' FillSingleRecord switches it to "&amp;Delete" only for users with delete permission.
    ''' </summary>
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "&Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "&Delete" Then
            If MessageBox.Show("Are you sure you want to delete", "Confirm!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                Dim Result As Integer
                ' Deletes by the id in the box, which FillSingleRecord filled from the loaded
                ' record. A result above 0 is success; anything else shows "Error" and leaves the
                ' form as it is.
                Result = EmployeeClass.Delete(EmpNoTextBox.Text)
                If Result > 0 Then
                    MessageLabel.Text = "Employee Information Deleted"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Error"
                End If
            End If
        End If
    End Sub
#End Region

#Region " Search Button Code "

    ''' <summary>
    ''' In "S&amp;earch" mode this opens the picker modally, puts its PK_EmpNo into the id box and
    ''' loads that employee. After a load FillSingleRecord renames this button "&amp;Clear", so a
    ''' second click resets the form.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        If SearchButton.Text = "S&earch" Then
            Dim EmpSearchFrm As New EmployeesSearchForm
            EmpSearchFrm.ShowDialog()
            EmpNoTextBox.Text = EmpSearchFrm.PK_EmpNo
            FillSingleRecord()
        ElseIf SearchButton.Text = "&Clear" Then
            RefreshControls()
        End If
    End Sub


#End Region

#Region "Fill Single Record"
    ''' <summary>
    ''' Loads one employee into the form. If no record comes back, the form is left untouched and
    ''' stays in entry mode. On success every control is filled, the photo is rebuilt from its
    ''' bytes, the two tables are bound to the grids, and the buttons switch to modify, delete and
    ''' clear modes as permissions allow.
    ''' </summary>
    Private Sub FillSingleRecord()
        Dim SelectedEmployeeClass As EmployeeClass_Properties
        ' The id and both form-level tables go to the lookup, and the same tables are bound to the
        ' grids further down.
        SelectedEmployeeClass = EmployeeClass.GetEmployeeByEmpId(EmpNoTextBox.Text, ExperiencesData, IncrementsData)
        If Not SelectedEmployeeClass Is Nothing Then
            EmpNoTextBox.Text = SelectedEmployeeClass.EmpId
            SurNameTextBox.Text = SelectedEmployeeClass.SurName
            NameTextBox.Text = SelectedEmployeeClass.FirstName
            ' Any gender other than "M", including blank, selects index 1.
            If SelectedEmployeeClass.Gender = "M" Then
                GenderComboBox.SelectedIndex = 0
            Else
                GenderComboBox.SelectedIndex = 1
            End If
            DOJDateTimePicker.Value = SelectedEmployeeClass.DOJ
            DOBDateTimePicker.Value = SelectedEmployeeClass.DOB
            AgeTextBox.Text = SelectedEmployeeClass.Age
            If SelectedEmployeeClass.MaritalStatus = "M" Then
                MaritalStatusComboBox.SelectedIndex = 0
            ElseIf SelectedEmployeeClass.MaritalStatus = "U" Then
                MaritalStatusComboBox.SelectedIndex = 1
            ElseIf SelectedEmployeeClass.MaritalStatus = "W" Then
                MaritalStatusComboBox.SelectedIndex = 2
            ElseIf SelectedEmployeeClass.MaritalStatus = "R" Then
                MaritalStatusComboBox.SelectedIndex = 3
            End If
            QualificationTextBox.Text = SelectedEmployeeClass.Qualification
            FatherNameTextBox.Text = SelectedEmployeeClass.FatherName
            ReferredByTextBox.Text = SelectedEmployeeClass.ReferredBy
            DesignationTextBox.Text = SelectedEmployeeClass.Designation
            BondPeriodTextBox.Text = SelectedEmployeeClass.BondPeriod
            TrainingPeriodTextBox.Text = SelectedEmployeeClass.TrainingPeriod
            RemarksTextBox.Text = SelectedEmployeeClass.Remarks
            Pre_DNoTextBox.Text = SelectedEmployeeClass.Pre_DrNo
            Pre_StreetTextBox.Text = SelectedEmployeeClass.Pre_Street
            Pre_CityTextBox.Text = SelectedEmployeeClass.Pre_City
            Pre_StateTextBox.Text = SelectedEmployeeClass.Pre_State
            Pre_PinCodeTextBox.Text = SelectedEmployeeClass.Pre_PinCode
            Pre_EMailTextBox.Text = SelectedEmployeeClass.Pre_Email
            Pre_PhoneNoTextBox.Text = SelectedEmployeeClass.Pre_PhoneNo
            Pre_MobileNoTextBox.Text = SelectedEmployeeClass.Pre_MobileNo
            Per_DNoTextBox.Text = SelectedEmployeeClass.Per_DrNo
            Per_StreetTextBox.Text = SelectedEmployeeClass.Per_Street
            Per_CityTextBox.Text = SelectedEmployeeClass.Per_City
            Per_StateTextBox.Text = SelectedEmployeeClass.Per_State
            AppointmentSalaryTextBox.Text = SelectedEmployeeClass.AppointmentSalary
            ' This loaded value does not last. Each earnings and deduction box set below raises
            ' TextChanged, which runs CalculateSalary and overwrites PayPerMonth with earnings
            ' minus deductions. For example, Basic 8000 and ProfTax 200 with all else blank leaves
            ' 7800.
            PayPerMonthTextBox.Text = SelectedEmployeeClass.PayPerMonth
            AccountNoTextBox.Text = SelectedEmployeeClass.AccountNo
            If SelectedEmployeeClass.Type = "H" Then
                TypeComboBox.SelectedIndex = 0
            ElseIf SelectedEmployeeClass.Type = "P" Then
                TypeComboBox.SelectedIndex = 1
            ElseIf SelectedEmployeeClass.Type = "K" Then
                TypeComboBox.SelectedIndex = 2
            End If
            BasicTextBox.Text = SelectedEmployeeClass.Basic
            HRATextBox.Text = SelectedEmployeeClass.Hra
            TATextBox.Text = SelectedEmployeeClass.TA
            SplPayTextBox.Text = SelectedEmployeeClass.SplPay
            AllowenceTextBox.Text = SelectedEmployeeClass.Allowence
            ProfTaxTextBox.Text = SelectedEmployeeClass.ProfTax
            IncomeTaxTextBox.Text = SelectedEmployeeClass.IncomeTax
            ESITextBox.Text = SelectedEmployeeClass.ESI
            LICTextBox.Text = SelectedEmployeeClass.LIC
            ProFundTextBox.Text = SelectedEmployeeClass.ProvFund
            OtherDedTextBox.Text = SelectedEmployeeClass.OtherDeduction
            CLTextBox.Text = SelectedEmployeeClass.CL
            SLTextBox.Text = SelectedEmployeeClass.SL
            ELTextBox.Text = SelectedEmployeeClass.EL

            Dim Imagelocal() As Byte

            Imagelocal = SelectedEmployeeClass.Photo
            ' A null photo and a zero-length photo (saved with no picture) are both skipped,
            ' leaving the picture box as it was.
            If Not Imagelocal Is Nothing Then
                If Imagelocal.Length > 0 Then
                    Dim BLOBStream As System.IO.MemoryStream
                    Dim BLOBbf As BinaryFormatter
                    Dim Anyobject As Object
                    Dim Reference_Image As Image
                    ' Reads the stored bytes back with a BinaryFormatter, the counterpart of the
                    ' serialization in SaveButton_Click.
                    BLOBStream = New System.IO.MemoryStream(Imagelocal, True)
                    BLOBbf = New BinaryFormatter
                    ' The binder is set before Deserialize, so type resolution while reading the
                    ' stream goes through ImageOnlyBinder.
                    BLOBbf.Binder = New ImageOnlyBinder()
                    Anyobject = BLOBbf.Deserialize(BLOBStream)
                    ' Implicit conversion of the deserialized object to Image; an object of any
                    ' other type makes this assignment throw.
                    Reference_Image = Anyobject
                    picPhoto.Image = Reference_Image
                End If

            End If


            ' Turning off auto-generation keeps only the grids' designer columns, so extra table
            ' columns such as EmpId are not added as new grid columns on rebind.
            PrevExpDetailsDataGridView.AutoGenerateColumns = False
            PrevExpDetailsDataGridView.DataSource = ExperiencesData
            IncrementsDataGridView.AutoGenerateColumns = False
            IncrementsDataGridView.DataSource = IncrementsData
            If P_PayrollEdit = "Yes" Then
                SaveButton.Text = "&Modify"
                SaveButton.Visible = True
            End If
            If P_PayrollDelete = "Yes" Then
                ClearButton.Text = "&Delete"
            End If
            ' Renamed so the next Search click runs RefreshControls instead of opening the picker.
            SearchButton.Text = "&Clear"

        End If
    End Sub

#End Region

#Region " PhotoLinkLabel Code "

    Private Sub PhotoLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PhotoLinkLabel.LinkClicked
        Try
            ' Anything but Cancel loads the chosen file. A file that cannot be read as an image
            ' throws, and only its message is shown while the current picture stays.
            If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                picPhoto.Image = New Bitmap(OpenFileDialog1.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub
#End Region

#Region "RemovePhoto Link Label Code"
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Clearing the picture makes the next save store a zero-length photo.
        picPhoto.Image = Nothing
    End Sub
#End Region

#Region "Calculate"

    ''' <summary>
    ''' Recomputes both totals and the net monthly pay from the eleven earnings and deduction boxes;
    ''' blank boxes count as 0. Example: Basic 10000, HRA 2000, TA 500 and Allowence 500 give
    ''' earnings 13000; ProfTax 200 and IncomeTax 800 give deductions 1000; PayPerMonth becomes
    ''' 12000. CDbl throws on any non-blank text it cannot convert.
    ''' </summary>
    Private Sub CalculateSalary()
        'Earnings
        Dim vBasic As Double = 0
        Dim vHRA As Double = 0
        Dim vTA As Double = 0
        Dim vSplPay As Double = 0
        Dim vAllowence As Double = 0
        Dim vEarningsTotal As Double = 0

        'Deductions
        Dim vProfTax As Double = 0
        Dim vIncomeTax As Double = 0
        Dim vESI As Double = 0
        Dim vLIC As Double = 0
        Dim vProcidentFund As Double = 0
        Dim vOtherDeductions As Double = 0
        Dim vDeductionsTotal As Double = 0


        If Not BasicTextBox.Text = String.Empty Then
            vBasic = CDbl(BasicTextBox.Text)
        End If

        If Not HRATextBox.Text = String.Empty Then
            vHRA = CDbl(HRATextBox.Text)
        End If

        If Not TATextBox.Text = String.Empty Then
            vTA = CDbl(TATextBox.Text)
        End If

        If Not SplPayTextBox.Text = String.Empty Then
            vSplPay = CDbl(SplPayTextBox.Text)
        End If

        If Not AllowenceTextBox.Text = String.Empty Then
            vAllowence = CDbl(AllowenceTextBox.Text)
        End If

        If Not ProfTaxTextBox.Text = String.Empty Then
            vProfTax = CDbl(ProfTaxTextBox.Text)
        End If

        If Not IncomeTaxTextBox.Text = String.Empty Then
            vIncomeTax = CDbl(IncomeTaxTextBox.Text)
        End If

        If Not ESITextBox.Text = String.Empty Then
            vESI = CDbl(ESITextBox.Text)
        End If

        If Not LICTextBox.Text = String.Empty Then
            vLIC = CDbl(LICTextBox.Text)
        End If

        If Not ProFundTextBox.Text = String.Empty Then
            vProcidentFund = CDbl(ProFundTextBox.Text)
        End If

        If Not OtherDedTextBox.Text = String.Empty Then
            vOtherDeductions = CDbl(OtherDedTextBox.Text)
        End If

        ' The Double sums are turned into text implicitly, in the current culture's number format.
        EarningsTotalTextBox.Text = vBasic + vHRA + vTA + vSplPay + vAllowence
        DeductionsTotalTextBox.Text = vProfTax + vIncomeTax + vESI + vLIC + vProcidentFund + vOtherDeductions

        ' Net pay is written into the same box that SaveButton_Click reads, so the saved
        ' PayPerMonth is this computed figure unless the box is edited afterwards.
        PayPerMonthTextBox.Text = (vBasic + vHRA + vTA + vSplPay + vAllowence) - (vProfTax + vIncomeTax + vESI + vLIC + vProcidentFund + vOtherDeductions)

    End Sub

#End Region

#Region " TEXT CHANGED EVENTS "
    ''' <summary>
    ''' Each of these eleven handlers recalculates on every keystroke, so the totals always follow
    ''' the boxes. The CL, SL and EL leave boxes have no handler and do not affect pay.
    ''' </summary>
    Private Sub BasicTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BasicTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub HRATextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HRATextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub TATextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TATextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub SplPayTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplPayTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub AllowenceTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowenceTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub ProfTaxTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfTaxTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub IncomeTaxTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeTaxTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub ESITextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESITextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub LICTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LICTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub ProFundTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProFundTextBox.TextChanged
        CalculateSalary()
    End Sub

    Private Sub OtherDedTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherDedTextBox.TextChanged
        CalculateSalary()
    End Sub
#End Region


End Class
