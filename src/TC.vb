' Fills in a transfer certificate form for a student and prints it. Entering or picking an
' admission number runs a lookup on the shared myCmd, myReader and myCon objects. The lookup fills
' the student fields first and then, only when a student was found, the father's name. Print
' checks the required fields and copies the form into two objects. One is stored through
' TCInfoClass.Insert, and the other is handed to TCClass.TC_Report only when the insert returns 1
' or 2.
Imports STUDENTMANAGEMENTSYSTEM.ModDatabase

Public Class TC
    ''' <summary>
    ''' An empty admission number returns at once and leaves every field as it was, so a cleared box
    ''' does not wipe earlier results.
    ''' </summary>
    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave
        If txtadmin.Text = "" Then
            Exit Sub

        Else
            Dim byFlag As Boolean = False
            ' The shared reader is closed before a new one is opened, because an OleDb connection
            ' allows only one open reader at a time.
            myReader.Close()

            ' Joins the student and class tables on admin_no1 and skips students whose status is
            ' 'A'. The full name is built from three parts joined by single spaces.
            myCmd = New OleDb.OleDbCommand("select s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, c.grp, c.yea, c.sec, s.dob, s.Admission_For, s.admindate, s.medium, s.gender, s.idmarks1 from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1) where s.admin_no1=? and s.status <> 'A'", myCon)
            myCmd.Parameters.AddWithValue("?", txtadmin.Text)
            myReader = myCmd.ExecuteReader
            ' Each NULL column is skipped, so the control keeps its old value. If several class
            ' rows match, the last row read wins.
            While myReader.Read
                If IsDBNull(myReader("StudentName")) = False Then
                    txtadminname.Text = CType(myReader("StudentName"), String)
                End If
                If IsDBNull(myReader("yea")) = False Then
                    cmbclass.Text = CType(myReader("yea"), String)
                End If
                If IsDBNull(myReader("sec")) = False Then
                    cmbsec.Text = CType(myReader("sec"), String)
                End If
                If IsDBNull(myReader("dob")) = False Then
                    dtDOB.Value = CType(myReader("dob"), Date)
                End If
                If IsDBNull(myReader("Admission_For")) = False Then
                    txtadminclass.Text = CType(myReader("Admission_For"), String)
                End If
                If IsDBNull(myReader("admindate")) = False Then
                    dtdoa.Value = CType(myReader("admindate"), Date)
                End If
                If IsDBNull(myReader("medium")) = False Then
                    txtmedium.Text = CType(myReader("medium"), String)
                End If
                If IsDBNull(myReader("gender")) = False Then
                    Cmbgender.Text = CType(myReader("gender"), String)
                End If
                If IsDBNull(myReader("idmarks1")) = False Then
                    txtidmarks.Text = CType(myReader("idmarks1"), String)
                End If
                ' Nationality is filled with a fixed value whenever a row is found.
                txtnationality.Text = "INDIAN"
                byFlag = True
            End While
            myReader.Close()
            If byFlag Then
                myCmd = New OleDb.OleDbCommand("select fat_Name from ParentInfo Where admin_no=?", myCon)
                ' ParentInfo is keyed by admin_no, so the typed admission number is first mapped
                ' through GetAdminNoByAdmNo.
                myCmd.Parameters.AddWithValue("?", StudentAdminClass.GetAdminNoByAdmNo(txtadmin.Text))
                Dim result As Object = myCmd.ExecuteScalar
                ' ExecuteScalar returns Nothing when no row matches and DBNull when the column is
                ' empty, and both cases blank the parent field.
                If Not result Is Nothing AndAlso Not IsDBNull(result) Then
                    txtparent.Text = CStr(result)
                Else : txtparent.Text = ""
                End If
            End If
            ' Only the name is cleared here, so the other fields may still hold data from an
            ' earlier student.
            If byFlag = False Then
                MessageLabel.Text = "ADMISION NOT FOUND IN WITHDRAWL OR TRANSFERED LIST"
                txtadminname.Text = ""

            End If

        End If
    End Sub
    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckClassAndSection()
        On Error GoTo errhand
        ' Both class and section must be non-empty. Otherwise a message is shown and focus moves
        ' to the class box.
        If cmbclass.Text = "" Or cmbsec.Text = "" Then
            MessageLabel.Text = "Please Select Class And Section"
            cmbclass.Focus()
            Exit Sub
        End If
        Exit Sub
errhand:
        ' Any runtime error in the check is shown in the message label instead of being raised.
        MessageLabel.Text = Err.Description
    End Sub

    Private Sub Butprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butprint.Click

        ' The name is checked before the TC number, so only the first missing field is reported.
        If txtadminname.Text = "" Then
            System.Windows.Forms.MessageBox.Show("Student Name is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf txtTCNo.Text = "" Then
            System.Windows.Forms.MessageBox.Show("TC No is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else
            ' certInfo holds the values for the printed report, and mytc below holds the same
            ' values for storage.
            Dim certInfo As New TCInfo


            certInfo.Attendance = txtatt.Text
            certInfo.DOA = dtdoa.Value.Date
            certInfo.DOB = dtDOB.Value.Date
            certInfo.DOL = dtdol.Value.Date
            certInfo.DOATC = dtapp.Value.Date
            certInfo.FatherName = txtparent.Text
            certInfo.JClass = txtadminclass.Text
            certInfo.Medium = txtmedium.Text
            certInfo.MotherTongue = txtmtongue.Text
            certInfo.RegisterNo = txtadmin.Text
            certInfo.TCNo = txtTCNo.Text
            certInfo.Identification1 = txtidmarks.Text
            certInfo.LClass = cmbclass.Text
            ' Fee paid and promotion qualified are always set to "Yes", both here and in the
            ' stored record.
            certInfo.PaidFee = "Yes"
            certInfo.PromotionQualified = "Yes"
            certInfo.Name = txtadminname.Text
            certInfo.gender = Cmbgender.Text
            certInfo.Nationality = txtnationality.Text
            Dim mytc As New TC_Properties
            ' The stored record also gets today's date and the academic year, which the report
            ' object does not carry.
            mytc.tDate = Date.Now.Date
            mytc.Attendance = txtatt.Text
            mytc.DOA = dtdoa.Value.Date
            mytc.DOB = dtDOB.Value.Date
            mytc.DOL = dtdol.Value.Date
            mytc.DOATC = dtapp.Value.Date
            mytc.FatherName = txtparent.Text
            mytc.JoinClass = txtadminclass.Text
            mytc.Medium = txtmedium.Text
            mytc.MotherTongue = txtmtongue.Text
            mytc.AdminNo = txtadmin.Text
            mytc.TCNo = txtTCNo.Text
            mytc.IdentMarks = txtidmarks.Text
            mytc.PresentClass = cmbclass.Text
            mytc.PaidFee = "Yes"
            mytc.PromQualified = "Yes"
            mytc.StudentName = txtadminname.Text
            mytc.Gender = Cmbgender.Text
            mytc.Nationality = txtnationality.Text
            mytc.AYear = acadamicyear
            ' An insert status of 1 prints with False and 2 prints with True. A status of -1 means
            ' the TC number is already taken, and any other value does nothing.
            Dim ErrorStatus As Integer = TCInfoClass.Insert(mytc)
            If ErrorStatus = 1 Then
                Call TCClass.TC_Report(certInfo, False)
            ElseIf ErrorStatus = 2 Then
                Call TCClass.TC_Report(certInfo, True)
            ElseIf ErrorStatus = -1 Then
                System.Windows.Forms.MessageBox.Show("TC No already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        ' Clear resets the text fields and the message but leaves the date pickers and
        ' txtadmin.Tag unchanged.
        cmbclass.Text = ""
        Cmbgender.Text = ""
        cmbsec.Text = ""
        txtadmin.Text = ""
        txtadminclass.Text = ""
        txtadminname.Text = ""
        txtatt.Text = ""
        txtidmarks.Text = ""
        txtnationality.Text = ""
        txtmedium.Text = ""
        txtmtongue.Text = ""
        txtTCNo.Text = ""
        txtparent.Text = ""
        MessageLabel.Text = ""
    End Sub
    Private Sub TC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim psf As New PickStudentsForm
        Dim selstud As New ListViewItem
        psf.StudentsSelected = selstud
        ' The picker is set to list inactive students as well.
        psf.InactiveStudents = True
        If psf.ShowDialog = DialogResult.OK Then
            txtadmin.Text = psf.StudentsSelected.Text
            ' The third column of the picked row is kept in the Tag.
            txtadmin.Tag = psf.StudentsSelected.SubItems(2).Text
            ' Calls the Leave handler directly so that picking a student runs the same lookup as
            ' typing the number.
            txtadmin_Leave(Nothing, Nothing)
        End If
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ' Opens the list of issued certificates as a modal dialog.
        Dim tcf As New TCIssuesForm
        Call tcf.ShowDialog()
    End Sub
End Class
