Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Log in after the licence or trial check: the academic year comes from ACADEMIC and the user and
''' rights from login. Opens the shared connection that the forms use, then the main menu.
''' </summary>
Public Class frmlogin

    Private Sub frmlogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myCon.State = ConnectionState.Closed Then myCon.Open()
        ' The shared command and reader are left bound to myCon, as Items_Add_Query expects.
        myCmd = New OleDbCommand("Select ACADEMIC, STDATE, EDDATE from ACADEMIC order by ACADEMIC", myCon)
        myReader = myCmd.ExecuteReader
        Do While myReader.Read()
            cmbAcademicYear.Items.Add(myReader("ACADEMIC").ToString())
            If Today >= CDate(myReader("STDATE")) And Today <= CDate(myReader("EDDATE")) Then cmbAcademicYear.SelectedIndex = cmbAcademicYear.Items.Count - 1
        Loop
        myReader.Close()
        If cmbAcademicYear.SelectedIndex = -1 And cmbAcademicYear.Items.Count > 0 Then cmbAcademicYear.SelectedIndex = cmbAcademicYear.Items.Count - 1
    End Sub

    Private Sub ButLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLogin.Click
        If txtUserId.Text.Trim = String.Empty Or txtPassword.Text = String.Empty Or cmbAcademicYear.Text = String.Empty Then
            MessageLabel.Text = "User Id, Password and Academic Year should be filled"
            Exit Sub
        End If
        Dim da As New OleDbDataAdapter("Select * from login where userid=@userid and pwd=@pwd", myCon)
        da.SelectCommand.Parameters.AddWithValue("@userid", txtUserId.Text.Trim)
        da.SelectCommand.Parameters.AddWithValue("@pwd", txtPassword.Text)
        Dim Users As New DataTable
        da.Fill(Users)
        If Users.Rows.Count = 0 Then
            MessageLabel.Text = "Invalid User Id or Password"
            txtPassword.Clear()
            Exit Sub
        End If
        Dim dr As DataRow = Users.Rows(0)
        m_LoginUser = dr("userid").ToString()
        P_user = m_LoginUser
        acadamicyear = cmbAcademicYear.Text
        P_FeeEntry = dr("feeentry").ToString() : P_FeeDelete = dr("feedelete").ToString()
        ' The login table keeps no right of its own for concessions: fee entry grants it.
        P_FeeConcessionEntry = P_FeeEntry
        P_MarksEntry = dr("marksentry").ToString() : P_MarksEdit = dr("marksmodify").ToString() : P_MarksDelete = dr("marksdelete").ToString()
        P_AttnEntry = dr("attnentry").ToString() : P_AttnDelete = dr("attndelete").ToString()
        P_StoresEntry = dr("storesentry").ToString() : P_StoresEdit = dr("storesmodify").ToString() : P_StoresDelete = dr("storesdelete").ToString()
        P_AccountsEntry = dr("accountsentry").ToString() : P_AccountsEdit = dr("accountsmodify").ToString() : P_AccountsDelete = dr("accountsdelete").ToString()
        P_PayrollEntry = dr("payrollentry").ToString() : P_PayrollEdit = dr("payrollmodify").ToString() : P_PayrollDelete = dr("payrolldelete").ToString()
        ' Admission changes are saved by a licensed copy only ("You can not save trail version").
        P_AdmnEntry = IIf(m_ValidSerialKey, "Yes", "No") : P_AdmnEdit = P_AdmnEntry : P_AdmnDelete = P_AdmnEntry
        If File.Exists(Application.StartupPath + "\LInfo.xml") Then
            Dim ds As New DataSet
            ds.ReadXml(Application.StartupPath + "\LInfo.xml")
            Dim drr As DataRow() = ds.Tables(0).Select("UserId='" & Replace(m_LoginUser, "'", "''") & "'")
            If drr.Length > 0 Then
                ReceiptNoEnable = (drr(0)("ReceiptNo").ToString() = "Enable")
                LaserPrint = (drr(0)("PrintType").ToString() = "Window")
            End If
        End If
        SchoolInfoClass.GetSchool()
        Employee_HolidaysClass.GetHolidays(acadamicyear)
        Dim Settings As New DataSet
        Settings.ReadXml(Application.StartupPath + "\Settings.xml")
        m_FirstLogin = (Settings.Tables("Data").Rows(0)("FirstLogin").ToString() = "Y")
        Me.Hide()
        If m_FirstLogin = True Then
            Dim frm As New frmschoolname
            frm.ShowDialog()
        End If
        Dim menu As New MainMenuForm
        menu.Show()
        Me.Close()
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        End
    End Sub

    Private Sub frmlogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The licence form stays hidden as the main form, so leaving without a login ends the program.
        If m_LoginUser Is Nothing Then End
    End Sub
End Class
